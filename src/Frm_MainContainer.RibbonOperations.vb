' Ribbon event handlers for the main container form. They swap which child form is embedded in
' Pnl_SDMS3MainControl, set which ribbon tabs and buttons are shown or enabled, and pass file,
' inspection plan and waveform commands on to other forms. CurrentDisplayed is the shared state:
' each display routine hides it, sizes the new form to the panel, clears TopLevel, parents the
' form to the panel, stores it in CurrentDisplayed and shows it. TopLevel must be cleared before
' Parent is set, because WinForms rejects a top-level form as a child control. The save routines
' remove any old file, then write valid panels, alogs and B-scans from PCDataFile entries into one
' user-chosen file.
Option Strict Off
Option Explicit On
Imports System.IO
Partial Public Class Frm_MainContainer
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"

#End Region

#Region "File Open and Close Operations"
    '********************************************** 
    'Save File Operations 
    Public Sub Save_DFDStruct_to_File(Optional ByVal CurrentIndex As Integer = 0)
        ' Writes the panels, alogs and B-scans of PCDataFile(CurrentIndex) to one file, in that
        ' order. Index 0 is the default entry. Only entries whose IsValid is True are written. If
        ' the dialog is cancelled, nothing is removed or written.
        Dim Filename As String

        Dim PanelIndex As Integer
        Dim AlogIndex As Integer
        Dim BScanIndex As Integer
        Filename = ""

        ' The dialog starts in the folder of the file loaded into entry 1, even when CurrentIndex
        ' names another entry. When entry 1 is not loaded, the dialog keeps whatever folder it
        ' already had.
        If PCDataFile(1).IsLoaded Then
            FDlg_SaveFile.InitialDirectory = System.IO.Path.GetDirectoryName(PCDataFile(1).Filename)
        End If

        If FDlg_SaveFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Filename = FDlg_SaveFile.FileName
            ' Every writer call below gets the same file name, and there are many of them for one
            ' save, so any existing file is removed first to start from nothing.
            Call RemoveOldFile(Filename)

            ' Each loop starts at 1, so element 0 of every array is never written. GetUpperBound
            ' gives the last index, so an array with upper bound 3 gives passes 1, 2 and 3, and an
            ' array holding only element 0 gives none.
            For PanelIndex = 1 To PCDataFile(CurrentIndex).Panels.GetUpperBound(0)
                If PCDataFile(CurrentIndex).Panels(PanelIndex).IsValid Then
                    Call SaveToTextFile(PCDataFile(CurrentIndex).Panels(PanelIndex), SNames.Panel, Filename)
                End If
            Next PanelIndex

            For AlogIndex = 1 To PCDataFile(CurrentIndex).Alogs.GetUpperBound(0)
                If PCDataFile(CurrentIndex).Alogs(AlogIndex).IsValid Then
                    Call SaveToTextFile(PCDataFile(CurrentIndex).Alogs(AlogIndex), SNames.Alog, Filename)
                End If
            Next AlogIndex

            For BScanIndex = 1 To PCDataFile(CurrentIndex).DFDBScan.GetUpperBound(0)
                If PCDataFile(CurrentIndex).DFDBScan(BScanIndex).IsValid Then
                    ' B-scans go through their own writer, which takes no section name, unlike
                    ' panels and alogs.
                    Call SaveBScanToTextFile(PCDataFile(CurrentIndex).DFDBScan(BScanIndex), Filename)
                End If
            Next BScanIndex
        End If

    End Sub

    ''' <summary>
    ''' Merges all loaded entries into one file, grouped by kind rather than by source. For example,
    ''' if entries 0 and 1 each hold one valid panel and one valid alog, the output order is panel
    ''' 0, panel 1, alog 0, alog 1, then any B-scans the same way.
    ''' </summary>
    Private Sub MergeSave_to_File()
        Dim Filename As String

        Dim PanelIndex As Integer
        Dim AlogIndex As Integer
        Dim CFileIndex As Integer
        Dim BScanIndex As Integer
        Filename = ""

        CFileIndex = 0
        If FDlg_SaveFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Filename = FDlg_SaveFile.FileName
            Call RemoveOldFile(Filename)

            ' The range is inclusive, so PCDataFile needs MaxNumberofDFDFiles + 1 entries. Each
            ' entry's Panels, Alogs and DFDBScan arrays must exist, or GetUpperBound fails.
            For CFileIndex = 0 To MaxNumberofDFDFiles
                For PanelIndex = 1 To PCDataFile(CFileIndex).Panels.GetUpperBound(0)
                    If PCDataFile(CFileIndex).Panels(PanelIndex).IsValid Then
                        Call SaveToTextFile(PCDataFile(CFileIndex).Panels(PanelIndex), SNames.Panel, Filename)
                    End If
                Next PanelIndex
            Next CFileIndex

            For CFileIndex = 0 To MaxNumberofDFDFiles
                For AlogIndex = 1 To PCDataFile(CFileIndex).Alogs.GetUpperBound(0)
                    If PCDataFile(CFileIndex).Alogs(AlogIndex).IsValid Then
                        Call SaveToTextFile(PCDataFile(CFileIndex).Alogs(AlogIndex), SNames.Alog, Filename)
                    End If
                Next AlogIndex
            Next CFileIndex

            For CFileIndex = 0 To MaxNumberofDFDFiles
                For BScanIndex = 1 To PCDataFile(CFileIndex).DFDBScan.GetUpperBound(0)
                    If PCDataFile(CFileIndex).DFDBScan(BScanIndex).IsValid Then
                        Call SaveBScanToTextFile(PCDataFile(CFileIndex).DFDBScan(BScanIndex), Filename)
                    End If
                Next BScanIndex
            Next CFileIndex

        End If

    End Sub

    ''' <summary>
    ''' Builds a FileInfo for the path and returns its Exists flag. This is False for a missing file
    ''' and for a path naming a directory. An empty or Nothing path makes the FileInfo constructor
    ''' throw instead of returning False.
    ''' </summary>
    Public Function FileExists(ByVal FileFullPath As String) As Boolean
        Dim fi As New System.IO.FileInfo(FileFullPath)
        Return fi.Exists
    End Function

#End Region

#Region "General Control Operations"

    Private Sub RTab_Upgrades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTab_Upgrades.Click
        ' The click only forwards to the public routine, so other code can open the upgrades view
        ' without a ribbon click.
        Call RTab_Upgrades_Display()
    End Sub

    Public Sub RTab_Upgrades_Display()
        ' CurrentDisplayed must already hold a form, because Hide is called on it without a check.
        CurrentDisplayed.Hide()
        Frm_UpdateFirmware.Anchor = AnchorStyles.Top
        Frm_UpdateFirmware.Size = Pnl_SDMS3MainControl.Size
        Frm_UpdateFirmware.TopLevel = False
        Frm_UpdateFirmware.Parent = Pnl_SDMS3MainControl
        CurrentDisplayed = Frm_UpdateFirmware
        Frm_UpdateFirmware.Show()
        ' Arguments run TransferView, APB_View, Thickness, AdvThickness, Upgrade, AdvThickView,
        ' Options, so only the upgrades tab stays visible.
        DisplayMenuTabs(False, False, False, False, True, False, False)
    End Sub

    'Main File Load Routine
    Private Sub Btn_FileOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_FileOpen.Click
        Dim OpenedFileNames As String
        OpenedFileNames = ""

        Try
            If FDlg_OpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                OpenedFileNames = FDlg_OpenFile.FileName
                ' InStr returns a 1-based position or 0, so > 0 means the lower-cased name
                ' contains .dfd or .dfl anywhere. Because it is a substring test, a name such as
                ' a.dfl.bak also passes.
                If InStr(FDlg_OpenFile.FileName.ToLower, ".dfd") > 0 Or _
                    InStr(FDlg_OpenFile.FileName.ToLower, ".dfl") > 0 Then
                    ' The second argument is passed as -2 exactly as written. The waveform form's
                    ' file view is refilled only after the read returns.
                    Call ReadDatafromFile(OpenedFileNames, -2)

                    Call Frm_Waveform.Populate_File_View()
                Else
                    MsgBox(My.Resources.RS_Unknown_File_Format, MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            ' Any exception from the dialog, the read or the view refresh is shown in full, with
            ' its stack trace, and the handler then returns normally.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly)
        End Try

    End Sub


    'Responds to transfer mode open file commands
    Private Sub RBtn_FileOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtn_FileOpen.Click
        Call Frm_TransferView.OpenDataFile()
    End Sub

    Private Sub Btn_QuickPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_QuickPrint.Click
        ' The print and web buttons share Quickprint and differ only in its argument: 1 here and 2
        ' for the web button.
        Call Frm_Waveform.Quickprint(1)
    End Sub

    Private Sub Btn_QuickWeb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_QuickWeb.Click
        Call Frm_Waveform.Quickprint(2)
    End Sub

    'App Close Routine
    Private Sub CloseApp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        ' Communications are closed only while DFDConnected is True, and always before the exit.
        If DFDConnected = True Then
            Call Close_Comms(False)
        End If

        ' Application.Exit closes every open application form and ends the message loop.
        Application.Exit()

    End Sub

    Private Sub Btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Exit.Click
        ' The Exit button calls the FormClosed handler directly, so communications are shut and
        ' Application.Exit runs without waiting for this form's own close event.
        CloseApp(sender, e)
    End Sub


    Private Sub Cmb_DuelViewSelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Btn_AScanView.Checked = True Then
        Else
        End If

    End Sub

    Private Sub Btn_DuelViewSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Flips the A-scan view button. Checking it disables quick print and web. Unchecking
        ' re-enables them and turns dual view off with DuelViewModeChange(False, 0).
        If Btn_AScanView.Checked() = False Then
            Btn_AScanView.Checked() = True
            Btn_QuickPrint.Enabled = False
            Btn_QuickWeb.Enabled = False
        Else
            Btn_AScanView.Checked() = False
            Btn_QuickPrint.Enabled = True
            Btn_QuickWeb.Enabled = True
            Call Frm_Waveform.DuelViewModeChange(False, 0)
        End If

    End Sub

    Private Sub ClPicker_Superimpose_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmb_Languages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Languages.SelectedIndexChanged
        Dim LangString As String

        ' During start-up initialisation, setting the combo's index must not save a language or
        ' ask for a restart.
        If In_Initialise Then Exit Sub

        ' Index 0 gives en-GB and index 1 gives ru-RU. Any other index, including -1 when nothing
        ' is selected, falls back to en-GB.
        LangString = "en-GB"

        If cmb_Languages.SelectedIndex = 0 Then LangString = "en-GB"
        If cmb_Languages.SelectedIndex = 1 Then LangString = "ru-RU"

        'Save Valued Application Settings
        My.Settings.LangString = LangString
        My.Settings.Save()

        'Appy settings
        My.Application.ChangeUICulture(My.Settings.LangString)
        ' The culture is set through My.Application and also directly on the current thread. The
        ' second argument, True, lets the user's overrides of that culture's regional settings
        ' apply.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(LangString, True)
        ' The UI culture becomes the same object as the formatting culture, so resource lookups
        ' and number formatting agree.
        System.Threading.Thread.CurrentThread.CurrentUICulture = System.Threading.Thread.CurrentThread.CurrentCulture

        ' The message is read after the UI culture has changed, so it comes from the newly chosen
        ' language's resources.
        ' Any answer other than Yes keeps this process running with the setting already stored.
        If MsgBox(My.Resources.RS_Lang_ChangeMessage, MsgBoxStyle.YesNo) = vbYes Then

            ' Restart closes this instance and starts a new one. Forms already built keep their
            ' old-language text until then.
            Application.Restart()

        End If


    End Sub

    Private Sub RBtn_FileClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtn_FileClose.Click
        ' Transfer mode 1 saves DFD data from entry 0, the default index. Any other mode value
        ' saves inspection plans instead.
        If Frm_TransferView.Get_Current_TransferMode() = 1 Then
            Call Save_DFDStruct_to_File()
        Else
            Call Frm_TransferView.SaveInspectionPlans()
        End If
    End Sub

    Private Sub Btn_DeleteAllPanels_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_DeleteAllPanels.Click
        ' Clearing happens only on OK. Cancel, or closing the box, leaves the panels in place. The
        ' alog button below works the same way.
        If MsgBox(My.Resources.RS_Confirm_Panel_Delete_DFD, MsgBoxStyle.OkCancel) = vbOK Then
            Call Frm_TransferView.ClearAll_DFDPanels()
        End If

    End Sub

    Private Sub Btn_DeleteAllAlogs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_DeleteAllAlogs.Click
        If MsgBox(My.Resources.RS_Confirm_Alog_Delete_DFD, MsgBoxStyle.OkCancel) = vbOK Then
            Call Frm_TransferView.ClearAll_DFDAlogs()
        End If


    End Sub


    Private Sub Btn_Aboutme_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Aboutme.Click
        ' The about form opens as a separate modeless window, not embedded in the panel, and
        ' CurrentDisplayed is left unchanged.
        Frm_AboutSDMSNet.Show()


    End Sub

    Private Sub Btn_ImportLansara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ImportLansara.Click
        ' This compares the form's Name string. The form is only embedded, in place of the current
        ' one, when another form is current, but the file open runs in either case.
        If CurrentDisplayed.Name <> "Frm_InspectionPlan" Then
            CurrentDisplayed.Hide()
            Frm_InspectionPlan.Size = Pnl_SDMS3MainControl.Size
            Frm_InspectionPlan.TopLevel = False
            Frm_InspectionPlan.Parent = Pnl_SDMS3MainControl
            CurrentDisplayed = Frm_InspectionPlan
            Frm_InspectionPlan.Show()
        End If
        ' The file is opened after the form has been embedded, so it runs against the form now on
        ' screen.
        Frm_InspectionPlan.OpenLansaraFile()

    End Sub


    Public Sub InspectionplanDataViewDisplay()
        ' Embeds the advanced thickness data view and shows only the inspection view tab. Options
        ' is not passed, so it takes its default of False. The tab is selected only after it has
        ' been made visible, and Refresh repaints the newly embedded form.
        CurrentDisplayed.Hide()
        Frm_AdvThicknessDataView.Size = Pnl_SDMS3MainControl.Size
        Frm_AdvThicknessDataView.TopLevel = False
        Frm_AdvThicknessDataView.Parent = Pnl_SDMS3MainControl
        CurrentDisplayed = Frm_AdvThicknessDataView
        Frm_AdvThicknessDataView.Show()
        DisplayMenuTabs(False, False, False, False, False, True)
        Rib_MainMenu.SelectedRibbonTabItem = RTab_InspectionPView
        CurrentDisplayed.Refresh()
    End Sub


    Private Sub Btn_Think_importIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Think_importIP.Click
        ' Plan import goes to the inspection plan form even when that form is not the one
        ' embedded.
        Frm_InspectionPlan.OpenExcelFile()


    End Sub

    Private Sub Btn_ImportSonatest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ImportSonatest.Click
        ' Open_InspectionData is called with 1 here and from the licence panel's collection
        ' button, and with 2 from the inspect-view collection button.
        Frm_InspectionPlan.Open_InspectionData(1)
    End Sub

    Private Sub RTab_NumThickness_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTab_Thickness.Click
        Call RTab_NumThickness_display()
    End Sub

    Public Sub RTab_NumThickness_display()
        ' Same embedding sequence as the other views. Afterwards only the thickness tab is
        ' visible, and it is selected.
        CurrentDisplayed.Hide()
        Frm_NumericThickness.Anchor = AnchorStyles.Top
        Frm_NumericThickness.Size = Pnl_SDMS3MainControl.Size
        Frm_NumericThickness.TopLevel = False
        Frm_NumericThickness.Parent = Pnl_SDMS3MainControl
        CurrentDisplayed = Frm_NumericThickness
        Frm_NumericThickness.Show()
        DisplayMenuTabs(False, False, True, False, False, False, False)
        Rib_MainMenu.SelectedRibbonTabItem = RTab_Thickness
        CurrentDisplayed.Refresh()

    End Sub

    Private Sub Btn_LicenceKeyEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_LicenceKeyEntry.Click
        LicenceKeyEntry_Display()
    End Sub


    Public Sub LicenceKeyEntry_Display()
        ' Unlike the other views, this one does not call DisplayMenuTabs, so tab visibility stays
        ' as it was. Instead it shows the licence close button and its bar.
        CurrentDisplayed.Hide()
        Frm_LicenceEntry.Anchor = AnchorStyles.Top
        Frm_LicenceEntry.Size = Pnl_SDMS3MainControl.Size
        Frm_LicenceEntry.TopLevel = False
        Frm_LicenceEntry.Parent = Pnl_SDMS3MainControl
        CurrentDisplayed = Frm_LicenceEntry
        Frm_LicenceEntry.Show()
        Btn_CloseLiceneKey.Visible = True
        RBarClose.Visible = True
        CurrentDisplayed.Refresh()
    End Sub

    Private Sub Btn_CloseLiceneKey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_CloseLiceneKey.Click
        ' Closing always returns to the firmware update form, not to whatever was shown before the
        ' licence form. It then hides the close button and bar again. Tab visibility is not
        ' touched.
        CurrentDisplayed.Hide()
        Frm_UpdateFirmware.Anchor = AnchorStyles.Top
        Frm_UpdateFirmware.Size = Pnl_SDMS3MainControl.Size
        Frm_UpdateFirmware.TopLevel = False
        Frm_UpdateFirmware.Parent = Pnl_SDMS3MainControl
        CurrentDisplayed = Frm_UpdateFirmware
        Frm_UpdateFirmware.Show()

        Btn_CloseLiceneKey.Visible = False
        RBarClose.Visible = False
        CurrentDisplayed.Refresh()

    End Sub


    Public Sub Display_SDMS3_HomePage()


        ' Embeds the home page. DisplayMenuTabs with no arguments hides all seven tabs it
        ' controls, while RTab_Settings is not among them, so it can still be selected.
        CurrentDisplayed.Hide()
        Frm_SDMS3HomePage.Anchor = AnchorStyles.Top
        Frm_SDMS3HomePage.Size = Pnl_SDMS3MainControl.Size
        Frm_SDMS3HomePage.TopLevel = False
        Frm_SDMS3HomePage.Parent = Pnl_SDMS3MainControl
        CurrentDisplayed = Frm_SDMS3HomePage
        Frm_SDMS3HomePage.Show()
        DisplayMenuTabs()

        Rib_MainMenu.SelectedRibbonTabItem = RTab_Settings
        Btn_CloseLiceneKey.Visible = False

        CurrentDisplayed.Refresh()

    End Sub

#End Region

#Region "Menu Bar Operations"

    'Top overall Tab Control

    Public Sub DisplayMenuTabs(Optional ByVal TransferView As Boolean = False, Optional ByVal APB_View As Boolean = False, _
                               Optional ByVal Thickness As Boolean = False, Optional ByVal AdvThickness As Boolean = False, _
                               Optional ByVal Upgrade As Boolean = False, Optional ByVal AdvThickView As Boolean = False, _
                               Optional ByVal Options As Boolean = False)

        ' Each argument drives one tab, but not in parameter order: for example, APB_View drives
        ' RTab_Waveforms and AdvThickView drives RTab_InspectionPView. Any argument left out hides
        ' its tab, so callers must pass True for every tab that should stay visible.
        Rtab_Transfer.Visible = TransferView
        RTab_Upgrades.Visible = Upgrade
        RTab_Waveforms.Visible = APB_View
        RTab_AdvThickness.Visible = AdvThickness
        RTab_Thickness.Visible = Thickness
        RTab_InspectionPView.Visible = AdvThickView
        RTab_Options.Visible = Options
        Rib_MainMenu.Refresh()
    End Sub

    Private Sub Rbar_Home_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rbar_Home.ItemClick


    End Sub
#End Region

#Region "Inspection Plan Accoutrement"
    Private Sub Btn_Home_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ThickHome.Click, Btn_WaveformHome.Click, Btn_AdvT_Home.Click, Btn_InspectViewHome.Click, Btn_Upgrade_Home.Click, Btn_Home.Click
        Display_SDMS3_HomePage()
    End Sub

    Private Sub Pnl_MainControl_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pnl_SDMS3MainControl.Paint

    End Sub

    Public Sub Cmb_InspectionPlans_Clear()
        Cmb_InspectionPlans.Items.Clear()
    End Sub

    Public Sub Cmb_InspectionPlans_AddItem(ByVal CurrIP As Integer)
        ' Appends one combo item for plan CurrIP and records CurrIP at the same position in
        ' Cmb_InspectionPlans_ItemsIndex. This lets a combo position be mapped back to a plan
        ' index. Nothing is added once the combo holds GetMaxInspectionPlans() items.
        Dim ItemIndex As Integer
        ItemIndex = Cmb_InspectionPlans.Items.Count

        If ItemIndex < GetMaxInspectionPlans() Then
            ' ReDim Preserve sets the map to exactly ItemIndex + 1 slots and keeps the earlier
            ' ones, so the map's length stays equal to the combo's item count.
            ReDim Preserve Cmb_InspectionPlans_ItemsIndex(ItemIndex)
            If InspectionPlans(CurrIP).ISP_Settings.Location_ID <> "" Then
                Cmb_InspectionPlans.Items.Add(InspectionPlans(CurrIP).ISP_Settings.Location_ID)
            Else
                ' A plan without a Location_ID is labelled by its combo position, not its plan
                ' index. For example, the third item added (ItemIndex 2) for plan 7 reads Plan 2.
                Cmb_InspectionPlans.Items.Add("Plan " & CStr(ItemIndex))
            End If
            Cmb_InspectionPlans_ItemsIndex(ItemIndex) = CurrIP
        End If

    End Sub

    Private Sub Cmb_InspectionPlans_Expand(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_InspectionPlans.ExpandChange
        Dim Index As Integer

        ' The list is rebuilt each time the drop-down opens, so it includes plans loaded since the
        ' last time. Valid plans are added in index order. The map array is not cleared here; the
        ' re-adds overwrite it from slot 0 upward.
        If Cmb_InspectionPlans.Expanded Then
            Cmb_InspectionPlans.Items.Clear()
            ' The range 0 to MaxInspectionPlans is inclusive, as is the size of InspectionPlans.
            For Index = 0 To MaxInspectionPlans
                If InspectionPlans(Index).IsValid Then
                    Cmb_InspectionPlans_AddItem(Index)
                End If
            Next Index

        End If

    End Sub

    Private Sub Btn_Display_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Display.Click
        ' With nothing selected, SelectedIndex is -1, which lies outside the map array, so nothing is shown.
        If Cmb_InspectionPlans.SelectedIndex <> -1 Then
            Frm_AdvThicknessDataView.Switch_to_Inspection_Plan(Cmb_InspectionPlans_ItemsIndex(Cmb_InspectionPlans.SelectedIndex))
        End If

    End Sub

    Private Sub Btn_ExportData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ExportData.Click
        ' The export, save and open buttons in this group only forward to the advanced thickness
        ' data view. The Set_ routines let that view enable or disable them.
        Frm_AdvThicknessDataView.Export_to_InspectionPlan()
    End Sub

    Public Sub Set_Btn_ExportData_State(ByVal State As Boolean)
        Btn_ExportData.Enabled = State
    End Sub

    Private Sub Btn_SaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveFile.Click
        Frm_AdvThicknessDataView.Save_InspectionData()
    End Sub

    Public Sub Set_Btn_SaveFile_State(ByVal State As Boolean)
        Btn_SaveFile.Enabled = State
    End Sub

    Private Sub Btn_OpenIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OpenIP.Click
        Frm_AdvThicknessDataView.Open_InspectionData()
    End Sub

    Private Sub Btn_SaveIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveIP.Click
        ' After exporting to a new Excel file, the plan view becomes usable and checked. Checking
        ' it fires its CheckedChanged handler, which unchecks the BLN and data views. The general
        ' save button then replaces the IP-only one, reversing what Loaded_New_IP set.
        Frm_AdvThicknessDataView.Export_To_Fresh_Excel()
        Btn_PlanView.Enabled = True
        Btn_PlanView.Checked = True
        Btn_SaveFile.Visible = True
        Btn_SaveFile_IPOnly.Visible = False
    End Sub

    Public Sub Set_Btn_SaveIPState(ByVal State As Boolean)
        Btn_SaveIP.Enabled = State
    End Sub

    Private Sub Btn_HidePlan_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Frm_AdvThicknessDataView.ToggleExcelView()
    End Sub

    Public Sub Set_Btn_HidePlan_State(ByVal State As Boolean)
    End Sub
#End Region

#Region "Licence Panel"
    Private Sub RTab_Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTab_Options.Click
        RTab_Licence_Display()
    End Sub


    Private Sub Btn_OptionsHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OptionsHome.Click
        Display_SDMS3_HomePage()
    End Sub


    Private Sub Btn_OpenIPCollection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OpenIPCollection.Click
        Frm_InspectionPlan.Open_InspectionData(1)
    End Sub


    Private Sub Btn_SaveIPCollection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveIPCollection.Click
        ' The collection save takes 1 here and 2 from the inspect-view save button, matching the
        ' open calls.
        Frm_InspectionPlan.Save_InspectionData(1)

    End Sub


    Private Sub Btn_ClearLoadedPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ClearLoadedPlans.Click
        If MsgBox(My.Resources.RS_ConfirmDelete, MsgBoxStyle.OkCancel) = vbOK Then
            ' Plans are cleared only after the user confirms with OK.
            Frm_InspectionPlan.ClearPlans()
        End If

    End Sub

#End Region


    Private Sub ButtonItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_AdvThicknessDataView.MapFBLType()
    End Sub

    Private Sub Rib_MainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rib_MainMenu.Click

    End Sub

#Region "InspectViewcomponents"

    Private Sub Btn_OpenCollection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OpenCollection.Click
        Frm_InspectionPlan.Open_InspectionData(2)

    End Sub


    Private Sub Btn_SaveExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveExcel.Click
        Frm_InspectionPlan.SaveExcelInspectionPlan()


    End Sub


    Private Sub Btn_ScanView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ScanView.Click
        ' The three view buttons work as one radio group. Each passes its own index (0, 1 or 2) to
        ' ChangeViewType, checks itself and unchecks the other two.
        Frm_AdvThicknessDataView.ChangeViewType(0)
        Btn_ScanView.Checked = True
        Btn_MinMaxView.Checked = False
        Btn_RangeView.Checked = False
    End Sub


    Private Sub Btn_MinMaxView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_MinMaxView.Click
        Frm_AdvThicknessDataView.ChangeViewType(1)
        Btn_ScanView.Checked = False
        Btn_MinMaxView.Checked = True
        Btn_RangeView.Checked = False
    End Sub


    Private Sub Btn_RangeView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_RangeView.Click
        Frm_AdvThicknessDataView.ChangeViewType(2)
        Btn_ScanView.Checked = False
        Btn_MinMaxView.Checked = False
        Btn_RangeView.Checked = True
    End Sub


    Private Sub Cmb_InspectionPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_InspectionPlans.Click

    End Sub

    Private Sub Btn_Save_Collection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Save_Collection.Click
        Frm_InspectionPlan.Save_InspectionData(2)

    End Sub

#End Region

#Region "Waveform Group Buttons"

    Private Sub Btn_AScanView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_AScanView.Click
        ' The four waveform view buttons are kept mutually exclusive by hand. A-scan sets screen
        ' mode 1 with dual view off, and re-enables quick print, web and export.
        Btn_AScanView.Checked = True
        Btn_CalibrationView.Checked = False
        Btn_SplitView.Checked = False
        Btn_ActiveView.Checked = False
        Btn_QuickPrint.Enabled = True
        Btn_QuickWeb.Enabled = True
        RBar_Export.Enabled = True

        Call Frm_Waveform.ChangeScreenMode(1)
        Call Frm_Waveform.DuelViewModeChange(False, 0)

    End Sub


    Private Sub Btn_CalibrationView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_CalibrationView.Click
        ' Calibration turns dual view off before switching to screen mode 2. It leaves the quick
        ' print and web buttons as they were.
        Btn_AScanView.Checked = False
        Btn_CalibrationView.Checked = True
        Btn_SplitView.Checked = False
        Btn_ActiveView.Checked = False
        RBar_Export.Enabled = True
        Call Frm_Waveform.DuelViewModeChange(False, 0)
        Call Frm_Waveform.ChangeScreenMode(2)


    End Sub


    Private Sub Btn_SplitView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SplitView.Click
        ' Split view uses screen mode 1 with dual view mode 1. It disables export, quick print and
        ' web.
        Btn_AScanView.Checked = False
        Btn_CalibrationView.Checked = False
        Btn_SplitView.Checked = True
        Btn_ActiveView.Checked = False
        RBar_Export.Enabled = False
        Call Frm_Waveform.ChangeScreenMode(1)
        Call Frm_Waveform.DuelViewModeChange(True, 1)

        Btn_QuickPrint.Enabled = False
        Btn_QuickWeb.Enabled = False

    End Sub


    Private Sub Btn_ActiveView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ActiveView.Click
        ' Active view uses screen mode 1 with dual view mode 2. It disables quick print and web
        ' and leaves export as it was.
        Btn_AScanView.Checked = False
        Btn_CalibrationView.Checked = False
        Btn_SplitView.Checked = False
        Btn_ActiveView.Checked = True

        Call Frm_Waveform.ChangeScreenMode(1)
        Call Frm_Waveform.DuelViewModeChange(True, 2)

        Btn_QuickPrint.Enabled = False
        Btn_QuickWeb.Enabled = False

    End Sub

#End Region

#Region "Waveform generation button sets"


    Private Sub Btn_ConfirmPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_InspectionPlan.Confirm_Inspection_Plan()

    End Sub


    Private Sub Btn_ClearPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_InspectionPlan.ClearSettings()
    End Sub

#End Region

#Region "Lab Button Controls"

    Public Sub SetButtonState(ByVal Button As DevComponents.DotNetBar.ButtonItem, ByVal VorE As Integer, ByVal State As Boolean)
        ' A VorE of 1 sets Visible; any other value sets Enabled. SetTabState below uses the same
        ' rule but defaults to 1.
        If VorE = 1 Then
            Button.Visible = State
        Else
            Button.Enabled = State
        End If

    End Sub

    Public Sub SetTabState(ByVal Group As DevComponents.DotNetBar.RibbonBar, ByVal State As Boolean, Optional ByVal VorE As Integer = 1)
        If VorE = 1 Then
            Group.Visible = State
        Else
            Group.Enabled = State

        End If
    End Sub

    Private Sub Btn_PlanView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_PlanView.CheckedChanged
        ' The plan, BLN and data view buttons form a radio group through their CheckedChanged
        ' handlers. Checking one unchecks the other two, which fires their handlers with Checked
        ' False, so nothing more cascades. The Click handlers run the view action separately.
        If Btn_PlanView.Checked Then
            Btn_BLNView.Checked = False
            Btn_DataView.Checked = False
        End If


    End Sub

    Private Sub Btn_PlanView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_PlanView.Click
        Frm_AdvThicknessDataView.ToggleExcelView()
    End Sub

    Private Sub Btn_BLNView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_BLNView.CheckedChanged
        If Btn_BLNView.Checked Then
            Btn_PlanView.Checked = False
            Btn_DataView.Checked = False
        End If
    End Sub

    Private Sub Btn_BLNView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_BLNView.Click
        Frm_AdvThicknessDataView.MapFBLType()
    End Sub

    Private Sub Btn_DataView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_DataView.CheckedChanged
        If Btn_DataView.Checked Then
            Btn_BLNView.Checked = False
            Btn_PlanView.Checked = False
        End If
    End Sub

    Private Sub Btn_DataView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_DataView.Click
        Frm_AdvThicknessDataView.Display_DataView()

    End Sub

    Private Sub Btn_Generate_IP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Generate_IP.Click
        Frm_InspectionPlan.Create_New_IP()

    End Sub


    Private Sub Btn_SaveFile_IPOnly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveFile_IPOnly.Click
        Frm_AdvThicknessDataView.Save_InspectionData()

    End Sub

    Public Sub Loaded_New_IP(Optional ByVal AlarmsSet As Boolean = False)

        ' Prepares the ribbon for a newly loaded plan. Only the IP-only save is offered and plan
        ' view is disabled. Data view is checked, which through its handler unchecks plan and BLN
        ' views. Min/max view is enabled only when AlarmsSet is True; range view is always
        ' enabled.
        Btn_SaveFile.Visible = False
        Btn_SaveFile_IPOnly.Visible = True
        Btn_PlanView.Enabled = False

        Btn_DataView.Checked = True
        Btn_MinMaxView.Enabled = AlarmsSet
        Btn_RangeView.Enabled = True


    End Sub

    Private Sub Btn_SaveInspectionPlan2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_SaveInspectionPlan2.Click
        ' Save_InspectionData is also reached from Btn_SaveFile and Btn_SaveFile_IPOnly, so all
        ' three buttons save the same way.
        Frm_AdvThicknessDataView.Save_InspectionData()

    End Sub

    Private Sub Btn_SaveExcelFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_SaveExcelFile.Click
        ' Merging into an Excel file is handled entirely by the advanced thickness data view.
        Frm_AdvThicknessDataView.Save_Merge_ExcelFile()

    End Sub

#End Region

End Class
