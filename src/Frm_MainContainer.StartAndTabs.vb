' Sets up the application's main window and switches which child form fills its central panel. The
' constructor applies the saved language before the controls are built. The Load handler prepares
' the data arrays, hides export features when Word is not found, embeds the home page and wires up
' the plan wizard's buttons. Each tab display routine hides the form held in CurrentDisplayed,
' places another form inside Pnl_SDMS3MainControl as a child sized to the panel, stores it in
' CurrentDisplayed and limits the visible ribbon tabs. SaveALL_DFDStruct_to_File writes every
' loaded slot's containers to .dfd files in a folder the user picks.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Globalization
Imports VillaSoft.Framework.DeviceNotification
Imports VillaSoft.Framework.Windows.Forms
Partial Public Class Frm_MainContainer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in the constructor from this form and GUID_VSAPPLAUNCH, before InitializeComponent
    ''' runs.
    ''' </summary>
    Private WithEvents m_DeviceNotification As VSDeviceNotification

    Dim OpenOfficeAvailable As Boolean = False

    Dim CurrentViewType As Integer = 1
    Dim DFDConnected As Boolean = False
    Dim WordAvailable As Boolean = False
    ''' <summary>
    ''' Declared with an upper bound of 0, so it holds a single element until it is resized.
    ''' </summary>
    Dim Cmb_InspectionPlans_ItemsIndex(0) As Integer
    ''' <summary>
    ''' Is True only while Set_CmbLanguage_State sets the combo's index from code, so that change
    ''' can be told apart from one the user makes.
    ''' </summary>
    Dim In_Initialise As Boolean = False

    Public Sub New()
        Dim CultStr As String
        CultStr = My.Settings.LangString

        ' An empty setting falls back to en-GB; an unknown culture name would make the CultureInfo
        ' constructor throw.
        If CultStr = "" Then
            CultStr = "en-GB"
        End If

        ' Both cultures are set before InitializeComponent, so localized resources load in the
        ' chosen language.
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(CultStr)
        Thread.CurrentThread.CurrentUICulture = Thread.CurrentThread.CurrentCulture

        m_DeviceNotification = New VSDeviceNotification(Me, GUID_VSAPPLAUNCH)

        InitializeComponent()
    End Sub

    Private Sub Frm_MainContainer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The saved language is applied again, this time to the application's UI culture.
        My.Application.ChangeUICulture(My.Settings.LangString)
        ' Unit names, array sizes, PC data and inspection plans are all set up before the home
        ' page is shown.
        Load_Unit_Names()
        redimention_arrays()
        ReInitialise_PCData()
        Redimention_InspectionPlans()

        'Make sure word is installed, DISABLE Export facilities if not
        WordAvailable = IsWordAvailable()
        ' Without Word, the export and quick-print ribbon bars are hidden.
        If WordAvailable = False Then
            RBar_Export.Visible = False
            Rbar_QuickPrint.Visible = False
        End If
        ' Make sure OpenOffice is installed DISABLE Read facilities if not  NOT USED
        If OpenOfficeAvailable = False Then
            Rbar_OpenOffice.Visible = False
        End If


        ' Only the inspection-plan save button is visible, and it starts disabled.
        Btn_SaveFile.Visible = False
        Btn_SaveFile_IPOnly.Visible = True
        Btn_SaveFile_IPOnly.Enabled = False
        Rib_MainMenu.Office2007ColorTable = My.Settings.Theme
        Rib_MainMenu.SelectedRibbonTabItem = RTab_Settings
        ' The home page is embedded the same way as the other views. CurrentDisplayed must hold a
        ' form before any tab display routine runs, because each one starts by hiding it.
        Frm_SDMS3HomePage.Size = Pnl_SDMS3MainControl.Size
        Frm_SDMS3HomePage.TopLevel = False
        Frm_SDMS3HomePage.Parent = Pnl_SDMS3MainControl
        CurrentDisplayed = Frm_SDMS3HomePage
        Set_CmbLanguage_State()
        ' The plan wizard's confirm button and cancel buttons run this form's plan handlers.
        AddHandler Frm_InspectionPlan.Btn_ConfirmPlan.Click, AddressOf Btn_ConfirmPlan_Click
        ' All five wizard cancel buttons share the one Btn_ClearPlan_Click handler.
        For Each Cancel As Control In New Control() {Frm_InspectionPlan.Btn_Wzr_IPSettings_Cancel, Frm_InspectionPlan.Btn_Wrz_Notes_Cancel,
                                                     Frm_InspectionPlan.Btn_Wzr_Custom_Cancel, Frm_InspectionPlan.Btn_Wrz_Previous_Cancel,
                                                     Frm_InspectionPlan.Btn_Wrz_IP_Cancel}
            AddHandler Cancel.Click, AddressOf Btn_ClearPlan_Click
        Next

        Frm_SDMS3HomePage.Show()
    End Sub

    Public Sub Set_DFDConnected_State(ByVal State As Boolean)
        DFDConnected = State
    End Sub

    Public Function Get_DFDConnected_State() As Boolean
        Return DFDConnected
    End Function

    ''' <summary>
    ''' Only en-GB maps to index 0 and ru-RU to index 1; any other setting leaves the selection
    ''' unchanged.
    ''' </summary>
    Private Sub Set_CmbLanguage_State()
        Dim CultStr As String

        CultStr = My.Settings.LangString

        In_Initialise = True
        If CultStr = "en-GB" Then
            cmb_Languages.SelectedIndex = 0
        End If
        If CultStr = "ru-RU" Then
            cmb_Languages.SelectedIndex = 1
        End If

        In_Initialise = False
    End Sub

    ''' <summary>
    ''' Only a right click opens the theme menu; the Opened handler then moves it.
    ''' </summary>
    Private Sub Rib_MainMenu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Rib_MainMenu.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Ctx_MenuTheme.Refresh()
            Ctx_MenuTheme.Show()
        End If
    End Sub

    Private Sub Ctx_MenuTheme_Opened(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ctx_MenuTheme.Opened

        ' MousePosition is in screen coordinates, so the menu opens at the cursor.
        Ctx_MenuTheme.Left = MousePosition.X

        Ctx_MenuTheme.Top = MousePosition.Y
    End Sub

    ''' <summary>
    ''' Each theme item applies its scheme to the ribbon and stores it in My.Settings.Theme, which
    ''' Load applies at start-up.
    ''' </summary>
    Private Sub Ctxm_Blue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctxm_Blue.Click
        Rib_MainMenu.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue
        My.Settings.Theme = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue
    End Sub

    Private Sub Ctxm_Black_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctxm_Black.Click
        Rib_MainMenu.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
        My.Settings.Theme = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
    End Sub

    Private Sub Ctxm_Silver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctxm_Silver.Click
        Rib_MainMenu.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver
        My.Settings.Theme = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver
    End Sub

    Private Sub Ctxm_VistaGlass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctxm_VistaGlass.Click
        Rib_MainMenu.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.VistaGlass
        My.Settings.Theme = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.VistaGlass
    End Sub

    Private Sub RTab_Waveforms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTab_Waveforms.Click
        RTab_Waveforms_display()
    End Sub

    ''' <summary>
    ''' Shows the full waveform view. The node selection is reset to 0 before Populate_File_View
    ''' refills the file view, and the view-type and dual-view bars are shown.
    ''' </summary>
    Public Sub RTab_Waveforms_display()

        CurrentDisplayed.Hide()
        Frm_Waveform.Set_SelectedNode(0)
        Frm_Waveform.Anchor = AnchorStyles.Top
        Frm_Waveform.Size = Pnl_SDMS3MainControl.Size
        Frm_Waveform.TopLevel = False
        Frm_Waveform.Parent = Pnl_SDMS3MainControl
        Frm_Waveform.Populate_File_View()
        RBar_ViewType.Visible = True

        CurrentDisplayed = Frm_Waveform

        Frm_Waveform.Show()
        ' show specific tabs only
        DisplayMenuTabs(False, True, False, False, False, False, False)
        RBar_Stores_DuelView.Visible = True
        Rib_MainMenu.SelectedRibbonTabItem = RTab_Waveforms
        CurrentDisplayed.Refresh()

    End Sub

    ''' <summary>
    ''' The lite variant does not populate a file view. It hides the view-type, dual-view and
    ''' current-settings bars and turns the export and quick buttons on.
    ''' </summary>
    Public Sub RTab_WaveformsLite_display()

        CurrentDisplayed.Hide()
        Frm_SDMSLiteWaveform.Set_SelectedNode(0)
        Frm_SDMSLiteWaveform.Anchor = AnchorStyles.Top
        Frm_SDMSLiteWaveform.Size = Pnl_SDMS3MainControl.Size
        Frm_SDMSLiteWaveform.TopLevel = False
        Frm_SDMSLiteWaveform.Parent = Pnl_SDMS3MainControl
        RBar_ViewType.Visible = False
        RBar_Export.Enabled = True
        Btn_QuickPrint.Enabled = True
        Btn_QuickWeb.Enabled = True
        CurrentDisplayed = Frm_SDMSLiteWaveform

        Frm_SDMSLiteWaveform.Show()
        ' show specific tabs only
        DisplayMenuTabs(False, True, False, False, False, False, False)
        RBar_Stores_DuelView.Visible = False
        RBar_CurrentSettings.Visible = False
        Rib_MainMenu.SelectedRibbonTabItem = RTab_Waveforms
        CurrentDisplayed.Refresh()

    End Sub

    Private Sub Rtab_Transfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rtab_Transfer.Click
        Rtab_Transfer_display()
    End Sub

    ''' <summary>
    ''' ViewMode 2 shows only the delete-inspection button and widens the memory bar to 268. Any
    ''' other value, including the default 1, shows the alog and panel delete buttons at width 150.
    ''' For example, a call with no argument on a device whose Modeltype is 5 also shows both B-scan
    ''' buttons.
    ''' </summary>
    Public Sub Rtab_Transfer_display(Optional ByVal ViewMode As Integer = 1)

        CurrentDisplayed.Hide()
        Frm_TransferView.Anchor = AnchorStyles.Top
        Frm_TransferView.Size = Pnl_SDMS3MainControl.Size
        Frm_TransferView.TopLevel = False
        Frm_TransferView.Parent = Pnl_SDMS3MainControl
        CurrentDisplayed = Frm_TransferView
        DisplayMenuTabs(True, False, False, False, False, False, False)
        Rib_MainMenu.SelectedRibbonTabItem = Rtab_Transfer


        If ViewMode = 2 Then
            Btn_DeleteAllAlogs.Visible = False
            Btn_DeleteAllPanels.Visible = False
            Btn_DeleteBScans.Visible = False
            Btn_Clear_PC_BScans.Visible = False
            Btn_DeleteInspection.Visible = True
            RBar_DFDMemory.Width = 268
        Else
            Btn_DeleteAllAlogs.Visible = True
            Btn_DeleteAllPanels.Visible = True

            ' Only model type 5 shows the B-scan delete buttons.
            If Ref_Info_DFD.Modeltype = 5 Then
                Btn_DeleteBScans.Visible = True
                Btn_Clear_PC_BScans.Visible = True
            Else
                Btn_DeleteBScans.Visible = False
                Btn_Clear_PC_BScans.Visible = False
            End If

            Btn_DeleteInspection.Visible = False
            RBar_DFDMemory.Width = 150
        End If

        ' The transfer form gets its mode after the ribbon buttons are set and before it is shown.
        Frm_TransferView.SetTransferViewMode(ViewMode)
        Frm_TransferView.Show()
    End Sub

    Private Sub RTab_AdvThickness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTab_AdvThickness.Click
        RTab_Thickness_Display()
    End Sub

    ''' <summary>
    ''' The Options tab is selected first, then only the last of the seven tab flags is set.
    ''' </summary>
    Public Sub RTab_Licence_Display()
        CurrentDisplayed.Hide()
        Frm_LicenceEntry.Anchor = AnchorStyles.Top
        Frm_LicenceEntry.Size = Pnl_SDMS3MainControl.Size
        Frm_LicenceEntry.TopLevel = False
        Frm_LicenceEntry.Parent = Pnl_SDMS3MainControl

        CurrentDisplayed = Frm_LicenceEntry

        Frm_LicenceEntry.Show()
        ' show specific tabs only
        Rib_MainMenu.SelectedRibbonTabItem = RTab_Options
        DisplayMenuTabs(False, False, False, False, False, False, True)
    End Sub

    ''' <summary>
    ''' The inspection plan form is the view for the advanced thickness tab.
    ''' </summary>
    Public Sub RTab_Thickness_Display()

        CurrentDisplayed.Hide()
        Frm_InspectionPlan.Anchor = AnchorStyles.Top
        Frm_InspectionPlan.Size = Pnl_SDMS3MainControl.Size
        Frm_InspectionPlan.TopLevel = False
        Frm_InspectionPlan.Parent = Pnl_SDMS3MainControl

        CurrentDisplayed = Frm_InspectionPlan

        Frm_InspectionPlan.Show()
        ' show specific tabs only
        DisplayMenuTabs(False, False, False, True, False, False, False)
        Rib_MainMenu.SelectedRibbonTabItem = RTab_AdvThickness
        CurrentDisplayed.Refresh()


    End Sub


    Private Sub RBtn_Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn_Options.Click
        Frm_WordOptions.Show()
    End Sub

    Private Sub Btn_CreateDocumen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_CreateDocument.Click
        Create_WordDocument(False)
    End Sub

    Private Sub Btn_ExportDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ExportDocument.Click

        ' The choice depends on the displayed form's Name. Any form other than Frm_Waveform,
        ' including the lite view, goes to the lite export.
        If CurrentDisplayed.Name = "Frm_Waveform" Then
            Frm_Waveform.export_waveform()
        Else
            Frm_SDMSLiteWaveform.export_waveform()
        End If
    End Sub

    Private Sub RBtn_ViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn_ViewDoc.Click
        ShowDocument()
    End Sub

    Private Sub Btn_CloseDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_CloseDocument.Click
        SaveDocument()
    End Sub

    Private Sub Btn_FileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_FileSave.Click

        ' The save is ignored while the full waveform view is shown; otherwise slot 0 is saved.
        If CurrentDisplayed.Name <> "Frm_Waveform" Then Save_DFDStruct_to_File(0)
    End Sub

    ''' <summary>
    ''' Saves every loaded data slot into one folder the user chooses, one .dfd file per distinct
    ''' source name.
    ''' </summary>
    Private Sub SaveALL_DFDStruct_to_File()

        Dim Filename As String

        Dim FileNameParts() As String
        Dim DFDIdx As Integer
        Dim ContainerIdx As Integer
        ' Holds the target paths already started in this save, so each one is cleared only once.
        Dim Started As New HashSet(Of String)

        Filename = ""


        ' The folder dialog opens on slot 1's folder when that slot is loaded.
        If PCDataFile(1).IsLoaded Then
            Dlg_DirectorySelect.SelectedPath = System.IO.Path.GetDirectoryName(PCDataFile(1).Filename)
        End If

        Try


            If (Dlg_DirectorySelect.ShowDialog() = Windows.Forms.DialogResult.OK) Then

                ' Every slot from 0 to MaxNumberofDFDFiles is visited, loaded or not.
                For DFDIdx = 0 To MaxNumberofDFDFiles

                    ' The target name is the last backslash-separated part of the slot's filename.
                    ' For example, C:\Data\Site1 becomes <chosen folder>\Site1.dfd.
                    FileNameParts = Split(PCDataFile(DFDIdx).Filename, "\")
                    Filename = Dlg_DirectorySelect.SelectedPath & "\" & FileNameParts(FileNameParts.GetUpperBound(0))
                    Filename = Filename & ".dfd"

                    If PCDataFile(DFDIdx).IsLoaded = True Then
                        ' The target file is removed before the first slot of its name is written in
                        ' this save; a later slot of the same name adds its records to that file.
                        If Started.Add(Filename) Then Call Utils.RemoveOldFile(Filename)
                        ' Each container loop starts at 1, so element 0 of the Panels, Alogs and
                        ' DFDBScan arrays is never written, and only entries marked IsValid are
                        ' written.
                        For ContainerIdx = 1 To PCDataFile(DFDIdx).Panels.GetUpperBound(0)
                            If PCDataFile(DFDIdx).Panels(ContainerIdx).IsValid Then
                                ' Every container of the slot goes to the same file, in this
                                ' order: panels, then alogs, then B-scans.
                                Call SaveToTextFile(PCDataFile(DFDIdx).Panels(ContainerIdx), SNames.Panel, Filename)
                            End If
                        Next
                        For ContainerIdx = 1 To PCDataFile(DFDIdx).Alogs.GetUpperBound(0)
                            If PCDataFile(DFDIdx).Alogs(ContainerIdx).IsValid Then
                                Call SaveToTextFile(PCDataFile(DFDIdx).Alogs(ContainerIdx), SNames.Alog, Filename)
                            End If
                        Next
                        For ContainerIdx = 1 To PCDataFile(DFDIdx).DFDBScan.GetUpperBound(0)
                            If PCDataFile(DFDIdx).DFDBScan(ContainerIdx).IsValid Then
                                Call SaveBScanToTextFile(PCDataFile(DFDIdx).DFDBScan(ContainerIdx), Filename)
                            End If
                        Next
                    End If
                Next
            End If

        Catch

            ' Any exception, from the dialog or from a write, ends the whole loop and shows one
            ' message; files already written stay on disk.
            MsgBox(My.Resources.RS_FileSaveError)

        End Try

    End Sub
End Class
