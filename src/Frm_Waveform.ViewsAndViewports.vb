' Controls how the waveform form shows its data, switching between log view (mode 1) and panel
' view (mode 2) and painting up to five viewports from the shared ViewPortData slots.
' ChangeScreenMode saves the visible calibration tabs of the view being left into AlogTabState or
' PanelTabState, hides them, then restores the saved set for the view being entered, so each view
' keeps its own tab layout. Items reach a viewport slot by drag and drop, by a tree click or by a
' double-click, and the matching picture box is then refreshed. Each Paint handler passes its
' viewport number to Refresh_Viewport, which chooses the record and hands it to a DisplayData
' overload. Load must set both tab defaults before its first ChangeScreenMode call, because the
' restore step reads them.
#Region " Imports "

Imports System
Imports System.Data
Imports System.Math
Imports SpreadsheetGear
Imports System.IO
Imports c1.win.c1flexgrid
Imports System.collections
Imports System.Drawing.Drawing2D
Imports Microsoft.Office.Interop
Imports System.Linq

#End Region

Partial Public Class Frm_Waveform
    Inherits System.Windows.Forms.Form

#Region " Windows Code "

    'SELECTION

    Public Sub ChangeScreenMode(ByVal Mode As Integer)
        ' The tabs of the view being left are recorded, which also hides them, before any layout
        ' change. CurrentViewMode still holds the old mode here, because it is only updated at the
        ' end.
        If CurrentViewMode = 1 Then
            RecordAlogTabState()
        End If
        If CurrentViewMode = 2 Then
            RecordPanelTabState()
        End If

        ' In log view the tab control sits lower and shorter, at 153 pixels high from (225, 475).
        ' In panel view PictureBox1 shrinks to 301x236 at the top and the tab control grows to 388
        ' pixels high beneath it.
        If Mode = 1 Then
            'Set up variables for log view 
            DuelViewModeChange(DuelModeActive, 1)

            'reset in log view
            Me.Tab_CalibrationData.Height = 153
            Me.Tab_CalibrationData.Location = New System.Drawing.Point(225, 475)

            RestoreAlogTabState()
        ElseIf Mode = 2 Then
            'Set up variables for panel view 
            PictureBox1.Height = 236
            PictureBox1.Width = 301
            PictureBox1.Top = 0
            PictureBox1.Left = 225

            Me.Tab_CalibrationData.Height = 388
            Me.Tab_CalibrationData.Location = New System.Drawing.Point(225, 240)

            RestorePanelTabState()


            ' Panel view shows a single viewport, so viewports 2 to 5 are hidden.
            Pic_ViewPort2.Visible = False
            Pic_ViewPort3.Visible = False
            Pic_ViewPort4.Visible = False
            Pic_ViewPort5.Visible = False

            ' Panel view only ever shows viewport 1's record, which matches Refresh_Viewport using
            ' ViewPortData(1) in mode 2.
            If ViewPortData(1).isvalid = True Then
                Display_PanelCal(ViewPortData(1))
            End If

        End If
        ' This is set last so that the next call records the tabs of the mode shown now.
        CurrentViewMode = Mode
    End Sub

    ''' <summary>
    ''' Snapshots the Visible flag of every log-view tab, plus the selected viewport, then hides
    ''' them all. The panel view therefore starts from an empty tab strip and shows only what
    ''' RestorePanelTabState turns on.
    ''' </summary>
    Private Sub RecordAlogTabState()
        AlogTabState.Notes = TAB_NOTES.Visible
        AlogTabState.Cal = TAB_CAL.Visible
        AlogTabState.TX = TAB_TX.Visible
        AlogTabState.Measurement = TAB_MEA.Visible
        AlogTabState.Gates = TAB_GATES.Visible
        AlogTabState.AVG = TAB_AVG.Visible
        AlogTabState.DAC = TAB_DAC.Visible
        AlogTabState.AWS = TAB_AWS.Visible
        AlogTabState.TCG = TAB_TCG.Visible
        AlogTabState.Utils = TAB_UTLS.Visible
        AlogTabState.BEA = TAB_BEA.Visible
        AlogTabState.API = TAB_API.Visible
        AlogTabState.ActiveViewPort = SelectedViewPort

        HideAlogTabs()
    End Sub
    ''' <summary>
    ''' Reapplies the saved visibility and always lands on the calibration tab, whatever tab was
    ''' active before the switch.
    ''' </summary>
    Private Sub RestoreAlogTabState()
        TAB_NOTES.Visible = AlogTabState.Notes
        TAB_CAL.Visible = AlogTabState.Cal
        TAB_TX.Visible = AlogTabState.TX
        TAB_MEA.Visible = AlogTabState.Measurement
        TAB_GATES.Visible = AlogTabState.Gates
        TAB_AVG.Visible = AlogTabState.AVG
        TAB_DAC.Visible = AlogTabState.DAC
        TAB_AWS.Visible = AlogTabState.AWS
        TAB_TCG.Visible = AlogTabState.TCG
        TAB_UTLS.Visible = AlogTabState.Utils
        TAB_BEA.Visible = AlogTabState.BEA
        TAB_API.Visible = AlogTabState.API

        Me.Tab_CalibrationData.Refresh()
        Me.Tab_CalibrationData.SelectedTab = TAB_CAL

    End Sub
    ''' <summary>
    ''' Sets the first-entry log layout: Notes, Cal, TX and Measurement are shown and the other tabs
    ''' are hidden. This must run before the first RestoreAlogTabState, or that restore would apply
    ''' whatever AlogTabState already held.
    ''' </summary>
    Private Sub SetAlogTabsDefault()
        AlogTabState.Notes = True
        AlogTabState.Cal = True
        AlogTabState.TX = True
        AlogTabState.Measurement = True
        AlogTabState.Gates = False
        AlogTabState.AVG = False
        AlogTabState.DAC = False
        AlogTabState.AWS = False
        AlogTabState.TCG = False
        AlogTabState.Utils = False
        AlogTabState.BEA = False
        AlogTabState.API = False

    End Sub
    Private Sub HideAlogTabs()
        TAB_NOTES.Visible = False
        TAB_CAL.Visible = False
        TAB_TX.Visible = False
        TAB_MEA.Visible = False
        TAB_GATES.Visible = False
        TAB_AVG.Visible = False
        TAB_DAC.Visible = False
        TAB_AWS.Visible = False
        TAB_TCG.Visible = False
        TAB_UTLS.Visible = False
        TAB_BEA.Visible = False
        TAB_API.Visible = False

    End Sub

    ''' <summary>
    ''' Works like the log-view record, but tracks the panel calibration tab instead of Cal, TX and
    ''' Measurement. Shared tabs such as Notes or Gates keep a separate visibility in each view.
    ''' </summary>
    Private Sub RecordPanelTabState()
        PanelTabState.Notes = TAB_NOTES.Visible
        PanelTabState.PCal = TAB_PANELCAL.Visible
        PanelTabState.Gates = TAB_GATES.Visible
        PanelTabState.AVG = TAB_AVG.Visible
        PanelTabState.DAC = TAB_DAC.Visible
        PanelTabState.AWS = TAB_AWS.Visible
        PanelTabState.TCG = TAB_TCG.Visible
        PanelTabState.Utils = TAB_UTLS.Visible
        PanelTabState.BEA = TAB_BEA.Visible
        PanelTabState.API = TAB_API.Visible

        HidePanelTabs()
    End Sub
    ''' <summary>
    ''' After reapplying the saved flags, the panel calibration tab is made the selected tab.
    ''' </summary>
    Private Sub RestorePanelTabState()
        TAB_NOTES.Visible = PanelTabState.Notes
        TAB_PANELCAL.Visible = PanelTabState.PCal
        TAB_GATES.Visible = PanelTabState.Gates
        TAB_AVG.Visible = PanelTabState.AVG
        TAB_DAC.Visible = PanelTabState.DAC
        TAB_AWS.Visible = PanelTabState.AWS
        TAB_TCG.Visible = PanelTabState.TCG
        TAB_UTLS.Visible = PanelTabState.Utils
        TAB_BEA.Visible = PanelTabState.BEA
        TAB_API.Visible = PanelTabState.API

        Me.Tab_CalibrationData.Refresh()
        Me.Tab_CalibrationData.SelectedTab = TAB_PANELCAL

    End Sub
    ''' <summary>
    ''' Sets the first-entry panel layout: only Notes and the panel calibration tab are shown.
    ''' </summary>
    Private Sub SetPanelTabDefault()
        PanelTabState.Notes = True
        PanelTabState.PCal = True
        PanelTabState.Gates = False
        PanelTabState.AVG = False
        PanelTabState.DAC = False
        PanelTabState.AWS = False
        PanelTabState.TCG = False
        PanelTabState.Utils = False
        PanelTabState.BEA = False
        PanelTabState.API = False

    End Sub
    Private Sub HidePanelTabs()
        TAB_NOTES.Visible = False
        TAB_PANELCAL.Visible = False
        TAB_GATES.Visible = False
        TAB_AVG.Visible = False
        TAB_DAC.Visible = False
        TAB_AWS.Visible = False
        TAB_TCG.Visible = False
        TAB_UTLS.Visible = False
        TAB_BEA.Visible = False
        TAB_API.Visible = False

    End Sub
#End Region

#Region " Procedure for Panel Selection "

    ''' <summary>
    ''' Populates the panel treeview by adding them to the GUI
    '''</summary>
    Public Sub Populate_Panel_TreeView()
        Dim NodeText As String
        Dim FolderDevider() As String
        Dim GroupNode As DevComponents.AdvTree.Node
        Dim PanelNode As DevComponents.AdvTree.Node
        Dim Interval As Integer 'Defines group size [10,20...100]
        Dim FileNode As DevComponents.AdvTree.Node
        Dim j As Integer
        Dim i As Integer
        Dim NoOfEntries As Integer '100 panels currently
        Dim index As Integer

        ' Panels are grouped 20 to a node, giving MaxPanels / Interval groups. For example, 100
        ' panels make five groups, "Panels 1 To 20" through "Panels 81 To 100".
        Interval = 20
        NoOfEntries = MaxPanels
        Me.Atv_Panels.Nodes.Clear()
        ' Only data file slots 0 and 1 are scanned, and unloaded slots add nothing to the tree.
        For index = 0 To 1
            If PCDataFile(index).IsLoaded = True Then

                ' The file node shows only the text after the last backslash, so "a\b\run.dat"
                ' becomes "run.dat". A name with no backslash is shown whole.
                FolderDevider = Split(PCDataFile(index).Filename, "\")
                NodeText = FolderDevider(FolderDevider.GetUpperBound(0))

                FileNode = New DevComponents.AdvTree.Node()
                FileNode.Text = NodeText
                Atv_Panels.Nodes.Add(FileNode)

                For j = 0 To (NoOfEntries / Interval) - 1 '[5] 
                    NodeText = "Panels " & (j * Interval) + 1 & " To " & (j + 1) * Interval
                    GroupNode = New DevComponents.AdvTree.Node()
                    GroupNode.Text = NodeText
                    FileNode.Nodes.Add(GroupNode, DevComponents.AdvTree.eTreeAction.Code)

                    'Generate the childnodes for each node
                    For i = 1 To Interval 'Creates the nodes
                        ' Panel numbers are 1-based, j * Interval + i; for example j = 1 and i = 3
                        ' give panel 23. Invalid panels get no node, so a group can end up empty.
                        If PCDataFile(index).Panels(j * Interval + i).IsValid Then
                            PanelNode = New DevComponents.AdvTree.Node()
                            NodeText = "Panel " & j * Interval + i
                            PanelNode.Text = NodeText
                            PanelNode.Tag = j * Interval + i

                            If PCDataFile(index).Panels(j * Interval + i).IsValid = True Then 'Panel structure is Initialised

                                ' A label that is empty or all spaces counts as no label. Panel 23
                                ' then reads "23 - Panel 23"; otherwise it reads "23 - " followed
                                ' by the label.
                                If (Not (PCDataFile(index).Panels(j * Interval + i).Notes.Label.Value = "                         ")) And (PCDataFile(index).Panels(j * Interval + i).Notes.Label.Value.Length > 0) Then
                                    NodeText = j * Interval + i & " - " & (PCDataFile(index).Panels(j * Interval + i).Notes.Label.Value)
                                    ' The string Tag "file,panel", for example "0,23", replaces
                                    ' the number set above. Atv_Panels_DoubleClick splits it on
                                    ' the comma. File and group nodes get no Tag, so
                                    ' double-clicking them does nothing.
                                    PanelNode.Tag = index & "," & j * Interval + i 'stores the file number and associated panel number
                                Else
                                    NodeText = j * Interval + i & " - " & "Panel " & j * Interval + i
                                    PanelNode.Tag = index & "," & j * Interval + i 'stores the file number and associated panel number
                                End If
                                PanelNode.Text = NodeText

                                PanelNode.ImageIndex = 1 'Sets the icon type for valid panels

                            Else
                                PanelNode.ImageIndex = 0 'Sets the icon type for invalid panels
                            End If
                            'Adds the node to the treeview
                            GroupNode.Nodes.Add(PanelNode, DevComponents.AdvTree.eTreeAction.Code)
                        End If
                    Next
                Next
            End If
        Next index
    End Sub

#End Region

#Region " Wave Colour "

    Public Sub SetWaveColour(ByVal SelectedColour As Color)
        DuelWaveColour = SelectedColour
    End Sub

#End Region

#Region " Quickprint Document "

    ''' <summary>
    ''' Saves viewport 1 to the A-scan bitmap in the user application data folder, then prints
    ''' ReportData. Capture_ASCAN builds its own path, so the empty name passed here has no effect.
    ''' </summary>
    Public Sub Quickprint(ByVal PrintType As Integer)
        Capture_ASCAN("", 1)
        QuickPrintDocument(ReportData, PrintType)
    End Sub

#End Region

#Region " Drag And Drop "
    Private Sub Frm_Waveform_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim LocalX As Integer
        Dim LocalY As Integer
        Dim Viewport As Integer
        Dim TagParts As String()
        Dim FileType As String
        Dim FileNumber As Integer
        Dim ItemIndex As Integer

        'Gets X and Y coords
        LocalX = e.X - Frm_MainContainer.DesktopLocation.X
        ' The drop point arrives in screen coordinates. It is made form-local by subtracting the
        ' main container's desktop position and a fixed 136-pixel vertical offset, and DragEnter
        ' and DragOver use the same mapping.
        LocalY = e.Y - 136 - Frm_MainContainer.DesktopLocation.Y
        Viewport = GetViewPort(LocalX, LocalY)

        'Converts to View port index
        If GetViewPort(LocalX, LocalY) > 0 Then
            ' The data only has to be a string; the item itself is read from the shared
            ' SelectedNode, formatted "type,file,index". For example, "P,0,23" loads
            ' PCDataFile(0).Panels(23). A type other than A, P or B leaves the slot unchanged but
            ' still refreshes the viewport.
            If e.Data.GetDataPresent(GetType(String)) Then
                e.Effect = DragDropEffects.All
                TagParts = Split(SelectedNode, ",")
                FileType = TagParts(0)
                FileNumber = TagParts(1)
                ItemIndex = TagParts(2)
                SelectedViewPort = Viewport
                'Selects the data type
                If FileType = "A" Then
                    ViewPortData(SelectedViewPort) = PCDataFile(FileNumber).Alogs(ItemIndex)
                ElseIf FileType = "P" Then
                    ViewPortData(SelectedViewPort) = PCDataFile(FileNumber).Panels(ItemIndex)
                ElseIf FileType = "B" Then
                    ViewPortData(SelectedViewPort) = PCDataFile(FileNumber).DFDBScan(ItemIndex)
                End If

                Select Case SelectedViewPort
                    Case 1
                        ' Only viewport 1 sets PictureBox1Update before repainting.
                        PictureBox1Update = True
                        PictureBox1.Refresh()
                    Case 2
                        Pic_ViewPort2.Refresh()
                    Case 3
                        Pic_ViewPort3.Refresh()
                    Case 4
                        Pic_ViewPort4.Refresh()
                End Select

            Else
                e.Effect = DragDropEffects.None
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns 1 to 4 for the picture box that contains the point, with both edges counted as
    ''' inside, or -1 otherwise. PictureBox1 is tested first and without a visibility check, so it
    ''' wins wherever boxes overlap. Viewport 5 is never returned, so it cannot take a drop.
    ''' </summary>
    Private Function GetViewPort(ByVal x As Integer, ByVal y As Integer) As Integer
        Dim RetVal As Integer = 1
        If (x >= PictureBox1.Location.X And x <= PictureBox1.Location.X + PictureBox1.Width) And _
            (y >= PictureBox1.Location.Y And y <= PictureBox1.Location.Y + PictureBox1.Height) Then
            RetVal = 1
        ElseIf (x >= Pic_ViewPort2.Location.X And x <= Pic_ViewPort2.Location.X + Pic_ViewPort2.Width) And _
                    (y >= Pic_ViewPort2.Location.Y And y <= Pic_ViewPort2.Location.Y + Pic_ViewPort2.Height) And _
                    (Pic_ViewPort2.Visible = True) Then
            RetVal = 2
        ElseIf (x >= Pic_ViewPort3.Location.X And x <= Pic_ViewPort3.Location.X + Pic_ViewPort3.Width) And _
                         (y >= Pic_ViewPort3.Location.Y And y <= Pic_ViewPort3.Location.Y + Pic_ViewPort3.Height) And _
                         (Pic_ViewPort3.Visible = True) Then
            RetVal = 3
        ElseIf (x >= Pic_ViewPort4.Location.X And x <= Pic_ViewPort4.Location.X + Pic_ViewPort4.Width) And _
                         (y >= Pic_ViewPort4.Location.Y And y <= Pic_ViewPort4.Location.Y + Pic_ViewPort4.Height) And _
                         (Pic_ViewPort4.Visible = True) Then
            RetVal = 4
        Else
            RetVal = -1
        End If
        Return RetVal
    End Function

    Private Sub Frm_Waveform_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        Dim LocalX As Integer
        Dim LocalY As Integer
        LocalX = e.X - Frm_MainContainer.DesktopLocation.X
        LocalY = e.Y - 136 - Frm_MainContainer.DesktopLocation.Y
        ' Copy is offered only while the cursor is over a viewport, which gives the user feedback
        ' before the drop.
        If GetViewPort(LocalX, LocalY) > 0 Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub Frm_Waveform_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragOver
        Dim LocalX As Integer
        Dim LocalY As Integer
        LocalX = e.X - Frm_MainContainer.DesktopLocation.X
        LocalY = e.Y - 136 - Frm_MainContainer.DesktopLocation.Y
        If GetViewPort(LocalX, LocalY) > 0 Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
#End Region

#Region " Layout Procedure "

    Private Sub Frm_Waveform_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        ' This runs on every layout pass. The B-scan button appears only when a device is
        ' connected and its Modeltype is 5, and the main container's current-settings bar follows
        ' the connection state.
        If Frm_MainContainer.Get_DFDConnected_State = True Then
            If Ref_Info_DFD.Modeltype = 5 Then
                PBtn_BScans.Visible = True
            Else
                PBtn_BScans.Visible = False
            End If
            Frm_MainContainer.RBar_CurrentSettings.Visible = True
        Else
            PBtn_BScans.Visible = False
            Frm_MainContainer.RBar_CurrentSettings.Visible = False
        End If

        PictureBox1.BackColor = Color.Black
        Pic_ViewPort2.BackColor = Color.Black
        Pic_ViewPort3.BackColor = Color.Black
        Pic_ViewPort4.BackColor = Color.Black

    End Sub
#End Region

#Region " Load Procedure "

    Private Sub Frm_Waveform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Counter As Integer

        ' Both tab defaults are set before ChangeScreenMode(1) at the end, which restores the
        ' log-view tabs from AlogTabState.
        Me.Pnl_Waveform.Size = Me.Size
        SetAlogTabsDefault()
        SetPanelTabDefault()

        'Makes caltabitem visible
        Me.Tab_CalibrationData.Visible = True
        'Show TreeView
        Populate_File_View()

        Pic_ViewPort2.Visible = False
        Pic_ViewPort3.Visible = False
        Pic_ViewPort4.Visible = False

        'Set defaults to ViewPort Data

        For Counter = 0 To ViewPortData.GetUpperBound(0)
            InitialiseDFDTypeStruct(ViewPortData(Counter))
        Next

        ' PictureBox1 starts at its full single-view size of 602x472, and viewport 1 is selected.
        PictureBox1.Width = 602
        PictureBox1.Height = 472
        SelectedViewPort = 1
        Refresh_CalTab_Labels(Alogs(0))
        'Makes the acal tab default page to be shown
        Tab_CalibrationData.SelectedTabIndex = 0

        ChangeScreenMode(1)

    End Sub

#End Region

#Region "Right Mouse Click Procedure to Copy Picture to Clipboard"
    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        Dim FileName As String

        FileName = Application.UserAppDataPath & "\ASCANIMAGE.bmp"

        ' A right-click only opens the clipboard context menu.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Ctx_Clipboard.Refresh()
            Ctx_Clipboard.Show()
        End If

    End Sub

#End Region

#Region " Refresh Picturebox1 "

    ''' <summary>
    ''' Triggers the Initialisation and display of the Alog data
    ''' </summary>
    Private Sub Refresh_Picturebox1(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Refresh_Viewport(sender, e, 1)
    End Sub
    'Displays the dataset in the relevent viewport
    Private Sub Refresh_ViewPort2(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic_ViewPort2.Paint
        Refresh_Viewport(sender, e, 2)
    End Sub
    Private Sub Refresh_ViewPort3(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic_ViewPort3.Paint
        Refresh_Viewport(sender, e, 3)
    End Sub
    Private Sub Refresh_ViewPort4(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic_ViewPort4.Paint
        Refresh_Viewport(sender, e, 4)
    End Sub

    Private Sub Refresh_ViewPort5(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic_ViewPort5.Paint
        Refresh_Viewport(sender, e, 5)
    End Sub

    ''' <summary>
    ''' The A-scan display (0) paints the viewport's record, the B-scan display (1) the B-scan
    ''' chosen in the B-scan tree. In panel view, every viewport draws viewport 1's data.
    ''' </summary>
    Private Sub Refresh_Viewport(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal Index As Integer)
        Dim DFDDisplayed As Object
        Dim ID As Integer
        ID = Index
        ' If CurrentViewMode is neither 1 nor 2, DFDDisplayed stays Nothing and nothing is drawn.
        ' In panel view ViewPortinFocus is not updated.
        If CurrentScanDisplay = 0 Then 'A-Scan
            If CurrentViewMode = 1 Then ' Alog View
                DFDDisplayed = ViewPortData(ID)
                ViewPortinFocus = ID
            ElseIf CurrentViewMode = 2 Then ' Panel View
                DFDDisplayed = ViewPortData(1)
            End If


            If (Index > 0) AndAlso Not DFDDisplayed Is Nothing Then
                ' DFDDisplayed is typed Object, so the DisplayData overload is chosen at run time
                ' from the type of the stored value.
                DisplayData(sender, e, DFDDisplayed)
            End If
        ElseIf CurrentScanDisplay = 1 Then 'B-Scan
            ' The B-scan path draws BScanViews for the viewport number, whatever the view mode.
            DisplayData(sender, e, BScanViews(ID))
        End If

    End Sub

    Public Sub DisplayData(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal DFDStructSend As DFDType)
        ' Layers are drawn back to front: graticule, waveforms, DAC, AVG, TCG, gates, then labels,
        ' and each later layer paints over the earlier ones.
        If DFDStructSend.IsValid = True Then
            GD_DrawGraticale(sender, e, sender, DFDStructSend)
            GD_DrawWaveforms(sender, e, DFDStructSend, "None")
            GD_DrawDAC(sender, e, DFDStructSend)
            GD_DrawAVG(DFDStructSend, sender, e)
            GD_DrawTCG(DFDStructSend, sender, e)
            GD_DrawGates(DFDStructSend, sender, e)
            GD_DrawLabels(DFDStructSend, sender, e)

            ' Outside dual mode, each paint also fills both the log and panel calibration tabs
            ' from the record just drawn. In dual mode the tabs are left as they are.
            If Not DuelModeActive Then 'Displays the calibration data in a normal mode
                Refresh_CalTab_Labels(DFDStructSend)
                Display_Cal(DFDStructSend)
                Refresh_Panel_CalTab_Labels(DFDStructSend)
                Display_PanelCal(DFDStructSend)
                PictureBox1Update = False
            End If
        End If
    End Sub

    Public Sub DisplayData(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal DFDStructSend As T_BScanStore)
        ' The B-scan overload draws only the grid and updates the calibration tabs whether or not
        ' dual mode is on.
        If DFDStructSend.IsValid = True Then
            GD_DrawBScanGrid(sender, e, sender, DFDStructSend, 2)
            Display_Cal(DFDStructSend)
            Refresh_CalTab_Labels(DFDStructSend)
            Refresh_Panel_CalTab_Labels(DFDStructSend)

            PictureBox1Update = False
        End If
    End Sub

#End Region

#Region " Displaying Alogs/Panels "

    Private Sub Btn_Alog_Panel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Alog_Panel.Click
        'Sets up tree view to display alogs
        CurrentScanDisplay = 0
        Populate_File_View()
        ChangeScreenMode(1)

        PictureBox1.Refresh()
        Pic_ViewPort2.Refresh()
        Pic_ViewPort3.Refresh()
        Pic_ViewPort4.Refresh()
        Pic_ViewPort5.Refresh()

    End Sub

    Private Sub Btn_Panels_Panel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Panels_Panel.Click
        ' The panel-view counterpart rebuilds the panel tree and repaints every viewport, each of
        ' which then draws viewport 1's record.
        CurrentScanDisplay = 0
        Populate_Panel_TreeView()
        ChangeScreenMode(2)

        PictureBox1.Refresh()
        Pic_ViewPort2.Refresh()
        Pic_ViewPort3.Refresh()
        Pic_ViewPort4.Refresh()
        Pic_ViewPort5.Refresh()

    End Sub


#End Region

#Region " Create Report "

    Private Sub Capture_ASCAN(ByVal filename As String, Optional ByVal ViewPort As Integer = 1)
        Dim Height As Integer
        Dim Width As Integer
        Width = PictureBox1.Width
        Height = PictureBox1.Height
        ' The bitmap always takes PictureBox1's size, even when capturing another viewport. A
        ' ViewPort outside 1 to 4 saves a blank bitmap of that size.
        Dim B As New Bitmap(Width, Height)
        Try
            ' Path.Combine, not a "\": Bitmap.Save takes the name as it is, even under MONO_IOMAP.
            filename = IO.Path.Combine(Application.UserAppDataPath, "ASCANIMAGE.bmp")
            If ViewPort = 1 Then
                PictureBox1.DrawToBitmap(B, New Rectangle(0, 0, Width, Height))
            ElseIf ViewPort = 2 Then
                Pic_ViewPort2.DrawToBitmap(B, New Rectangle(0, 0, Width, Height))
            ElseIf ViewPort = 3 Then
                Pic_ViewPort3.DrawToBitmap(B, New Rectangle(0, 0, Width, Height))
            ElseIf ViewPort = 4 Then
                Pic_ViewPort4.DrawToBitmap(B, New Rectangle(0, 0, Width, Height))
            End If
            B.Save(filename)
        Catch ex As Exception
            ' A failed save shows the message once; after PermissionsErrorShown is set, later
            ' failures are silent.
            If PermissionsErrorShown = False Then
                MsgBox("Unable to Write to User Application Directory, please make sure your user rights allow you to write to the Directory")
                PermissionsErrorShown = True
            End If
        End Try

        ' The bitmap is disposed on both the success path and the failure path.
        B.Dispose()

    End Sub
#End Region

#Region "Populate FileView and FileTreeView"

    'Selects data in the FileView TreeView and sets focus on Calibration data tab
    Private Sub Trv_Alogs_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The node Tag is an index, but validity is read from DFD while the data is copied from
        ' Alogs. Outside dual mode the item always goes to viewport 1; in dual mode only the
        ' selected viewport is repainted, and viewport 5 is never refreshed.
        SelectedNode = CType(Trv_Alogs.SelectedNode.Tag, String)
        If DFD(SelectedNode).IsValid = True Then
            If DuelModeActive = False Then
                SelectedViewPort = 1
                ViewPortData(SelectedViewPort) = Alogs(SelectedNode)
                PictureBox1.Refresh()
            Else
                ViewPortData(SelectedViewPort) = Alogs(SelectedNode)
                If SelectedViewPort = 1 Then
                    PictureBox1.Refresh()
                End If
                If SelectedViewPort = 2 Then
                    Pic_ViewPort2.Refresh()
                End If
                If SelectedViewPort = 3 Then
                    Pic_ViewPort3.Refresh()
                End If
                If SelectedViewPort = 4 Then
                    Pic_ViewPort4.Refresh()
                End If
            End If
        End If
    End Sub

    'Selects data in the PanelView TreeView and sets focus on Calibration data tab
    Private Sub Atv_Panels_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Atv_Panels.DoubleClick
        ' The tree tags each panel "file,panel", e.g. "1,5" for panel 5 of file 1. Outside dual
        ' mode the item always goes to viewport 1; in dual mode it goes to the selected viewport.
        ' No selected node, and nodes with no Tag (the file and group nodes), are ignored.
        If Atv_Panels.SelectedNode Is Nothing OrElse Atv_Panels.SelectedNode.Tag Is Nothing Then Exit Sub
        SelectedNode = CType(Atv_Panels.SelectedNode.Tag, String)
        ' The first part of the Tag picks the data file. SelectedNode is then cut down to the
        ' panel number, so for "1,5" it becomes "5" and indexes the Panels array by implicit
        ' conversion.
        Dim Panels() As DFDType = PCDataFile(CInt(Split(SelectedNode, ",")(0))).Panels
        SelectedNode = Split(SelectedNode, ",")(1)
        If Panels(SelectedNode).IsValid = True Then
            If DuelModeActive = False Then
                SelectedViewPort = 1
                ViewPortData(SelectedViewPort) = Panels(SelectedNode)
                PictureBox1.Refresh()
            Else
                ViewPortData(SelectedViewPort) = Panels(SelectedNode)
                If SelectedViewPort = 1 Then
                    PictureBox1.Refresh()
                End If
                If SelectedViewPort = 2 Then
                    Pic_ViewPort2.Refresh()
                End If
                If SelectedViewPort = 3 Then
                    Pic_ViewPort3.Refresh()
                End If
                If SelectedViewPort = 4 Then
                    Pic_ViewPort4.Refresh()
                End If
            End If
        End If

    End Sub

#End Region

End Class
