' Handles the waveform form's viewports, its B-scan and Alog trees, and the download of current
' settings. ArrangeDuelView positions the picture boxes for one of three layouts. The click
' handlers then pick a viewport and fill ViewPortData or BScanViews for it. These members share
' form-level state: SelectedViewPort, SelectedNode, DuelModeActive and DuelViewModeSelected. Slot
' 5 of ViewPortData backs the large view in thumbnail mode and is filled by copying another slot
' into it. Tree nodes carry their data index as a Tag string, which drag-and-drop passes on and
' the context-menu handlers read back.
Imports System
Imports System.Drawing
Imports System.Drawing.Bitmap
Imports System.Drawing.Graphics
Imports System.Drawing.Pens
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.AdvTree

Partial Public Class Frm_Waveform
    Inherits System.Windows.Forms.Form

    'There is one for each ViewPort

    Private Sub Pic_ViewPort4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ViewPort4.Click
        ' Clicking viewport 4 does nothing outside dual mode. In mode 1 it shows this viewport's
        ' own calibration in place. In mode 2 it promotes this viewport's data into the large
        ' view.
        If DuelModeActive = True Then
            SelectedViewPort = 4
            If DuelViewModeSelected = 1 Then
                If ViewPortData(SelectedViewPort).isvalid Then
                    Display_Cal(ViewPortData(SelectedViewPort))
                    ' Moves the active-viewport label onto this viewport's top-left corner to mark
                    ' it as selected.
                    Lbl_ActiveText.Top = Pic_ViewPort4.Top
                    Lbl_ActiveText.Left = Pic_ViewPort4.Left
                End If
            ElseIf DuelViewModeSelected = 2 Then
                ' The clicked thumbnail's data is copied into slot 5 before the validity check, so
                ' slot 5 changes even when nothing is drawn.
                ViewPortData(5) = ViewPortData(SelectedViewPort)
                If ViewPortData(5).IsValid = True Then
                    Lbl_ActiveText.Top = Pic_ViewPort4.Top
                    Lbl_ActiveText.Left = Pic_ViewPort4.Left
                    Display_Cal(ViewPortData(5))
                    Pic_ViewPort5.Refresh()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lays out the picture boxes at fixed pixel positions. Mode 0 shows PictureBox1 alone at
    ''' 602x472. Mode 1 tiles four 301x236 boxes in two rows. Mode 2 stacks four 150x118 thumbnails
    ''' at x 836 beside a large viewport 5. Any other value changes no layout but still resets the
    ''' selection below.
    ''' </summary>
    Private Sub ArrangeDuelView(ByVal DuelViewMode As Integer)
        '0 as wave view only
        '1 for quadrant view
        '2 for large wave view
        Dim ThumbSpace As Integer = 5
        Dim Top_Row_Start As Integer = 0
        Dim Thumb_Column_Start As Integer = 836
        ' 529 = 225 left column + 301 box width + 3-pixel gap.
        Dim Right_Column_Start As Integer = 529
        Dim Left_Column_Start As Integer = 225
        Dim Thumb_Top_Start As Integer = 0
        ' 239 = 236 box height + 3-pixel gap, so the second quadrant row clears the first.
        Dim Second_Row_Start As Integer = 239
        'single screen view
        Dim SingleView_Pic_Size As Size
        Dim ThumbView_Pic_Size As Size
        SingleView_Pic_Size.Height = 236
        SingleView_Pic_Size.Width = 301
        ThumbView_Pic_Size.Height = 118
        ThumbView_Pic_Size.Width = 150
        ' Mode 0 doubles the quadrant size (301x236 to 602x472) for PictureBox1 and leaves
        ' Lbl_ActiveText's visibility as it was.
        If DuelViewMode = 0 Then
            Pic_ViewPort2.Visible = False
            Pic_ViewPort3.Visible = False
            Pic_ViewPort4.Visible = False
            Pic_ViewPort5.Visible = False
            PictureBox1.Height = 472
            PictureBox1.Width = 602
            PictureBox1.Top = 0
            PictureBox1.Left = 225
        ElseIf DuelViewMode = 1 Then
            'quadrant view
            Pic_ViewPort2.Visible = True
            Pic_ViewPort3.Visible = True
            Pic_ViewPort4.Visible = True
            Lbl_ActiveText.Visible = True
            PictureBox1.Size = SingleView_Pic_Size
            Pic_ViewPort2.Size = SingleView_Pic_Size
            Pic_ViewPort3.Size = SingleView_Pic_Size
            Pic_ViewPort4.Size = SingleView_Pic_Size
            PictureBox1.Top = Top_Row_Start
            PictureBox1.Left = Left_Column_Start
            Pic_ViewPort2.Left = Right_Column_Start
            Pic_ViewPort2.Top = Top_Row_Start
            Pic_ViewPort3.Left = Left_Column_Start
            Pic_ViewPort3.Top = Second_Row_Start
            Pic_ViewPort4.Left = Right_Column_Start
            Pic_ViewPort4.Top = Second_Row_Start
            Pic_ViewPort5.Visible = False
        ElseIf DuelViewMode = 2 Then
            ' The large view starts as a copy of viewport 1, matching the selection reset to 1 at
            ' the end of this method.
            ViewPortData(5) = ViewPortData(1)
            'Thumbnail View
            Pic_ViewPort2.Visible = True
            Pic_ViewPort3.Visible = True
            Pic_ViewPort4.Visible = True
            Lbl_ActiveText.Visible = True
            PictureBox1.Size = ThumbView_Pic_Size
            Pic_ViewPort2.Size = ThumbView_Pic_Size
            Pic_ViewPort3.Size = ThumbView_Pic_Size
            Pic_ViewPort4.Size = ThumbView_Pic_Size

            PictureBox1.Top = Thumb_Top_Start
            PictureBox1.Left = Thumb_Column_Start
            Pic_ViewPort2.Left = Thumb_Column_Start
            ' Each thumbnail sits below the previous one plus a 5-pixel gap, giving tops of 0,
            ' 123, 246 and 369 for 118-pixel heights.
            Pic_ViewPort2.Top = PictureBox1.Top + PictureBox1.Height + ThumbSpace
            Pic_ViewPort3.Left = Thumb_Column_Start
            Pic_ViewPort3.Top = Pic_ViewPort2.Top + Pic_ViewPort2.Height + ThumbSpace
            Pic_ViewPort4.Left = Thumb_Column_Start
            Pic_ViewPort4.Top = Pic_ViewPort3.Top + Pic_ViewPort3.Height + ThumbSpace
            '
            'Large Duel View
            '
            Pic_ViewPort5.Height = 472
            Pic_ViewPort5.Width = 602
            Pic_ViewPort5.Left = Left_Column_Start
            Pic_ViewPort5.Top = Top_Row_Start
            Pic_ViewPort5.Visible = True
        End If
        ' Every layout change selects viewport 1, moves the label there and repaints all five
        ' boxes, including hidden ones.
        SelectedViewPort = 1
        Lbl_ActiveText.Left = PictureBox1.Left
        Lbl_ActiveText.Top = PictureBox1.Top
        PictureBox1.Refresh()
        Pic_ViewPort2.Refresh()
        Pic_ViewPort3.Refresh()
        Pic_ViewPort4.Refresh()
        Pic_ViewPort5.Refresh()
    End Sub

    Private Sub Grp_DAC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    'Tabbed views
    Private Sub Tab_CalibrationData_SelectedTabChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_CalibrationData.SelectedTabChanged
        ' Forces an immediate repaint of the tab control after the selected tab changes.
        Tab_CalibrationData.Refresh()
    End Sub

    Private Sub NPl_DataSelect_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles NPl_DataSelect.Layout


    End Sub

    Private Sub NPl_DataSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NPl_DataSelect.Load

    End Sub


    Private Sub PBtn_BScans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBtn_BScans.Click

        ' CurrentScanDisplay is set before the tree is filled and the screen mode changed. All
        ' five viewports then repaint so they draw in B-scan mode.
        CurrentScanDisplay = 1
        Call Populate_BScan_TreeView()
        Call ChangeScreenMode(BScanView)
        PictureBox1.Refresh()
        Pic_ViewPort2.Refresh()
        Pic_ViewPort3.Refresh()
        Pic_ViewPort4.Refresh()
        Pic_ViewPort5.Refresh()
    End Sub


    ''' <summary>
    ''' Runs on double-click. A click with no node selected, nodes with no Tag and B-scans that are
    ''' not valid are ignored.
    ''' </summary>
    Private Sub Trv_BScans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trv_BScans.DoubleClick
        'Load Selected BScan to a display 
        If Trv_BScans.SelectedNode IsNot Nothing AndAlso Trv_BScans.SelectedNode.Tag <> Nothing Then
            SelectedNode = Trv_BScans.SelectedNode.Tag
            ' The tree tags each B-scan "file,B-scan", e.g. "1,3" for B-scan 3 of file 1.
            Dim DFDBScan() As T_BScanStore = PCDataFile(CInt(Split(SelectedNode, ",")(0))).DFDBScan
            ' SelectedNode now holds only the B-scan index used below; the file part of the tag is
            ' no longer available through it.
            SelectedNode = Split(SelectedNode, ",")(1)
            If DFDBScan(SelectedNode).IsValid = True Then
                ' Outside dual mode the B-scan always goes to viewport 1, and its wave data is
                ' also parsed into the shared B-scan wave array.
                If DuelModeActive = False Then
                    SelectedViewPort = 1
                    BScanViews(SelectedViewPort) = DFDBScan(SelectedNode)
                    Dim WaveSamples() As Double
                    Dim WaveParts() As String
                    Dim intwave As Integer

                    WaveParts = Split(DFDBScan(SelectedNode).BScanData.WaveData, ",")
                    ' WaveSamples is 1-based: part i goes to index i+1 and index 0 stays 0. For
                    ' example, "5,7" gives {0, 5, 7}. Val turns a non-numeric part into 0.
                    ReDim WaveSamples(WaveParts.GetUpperBound(0) + 1)
                    For intwave = 0 To WaveParts.GetUpperBound(0)
                        WaveSamples(intwave + 1) = Val(WaveParts(intwave))
                    Next
                    ' The calibration Range text also passes through Val, so a non-numeric range
                    ' becomes 0.
                    Set_Current_BScanWaveArray(WaveSamples, Val(DFDBScan(SelectedNode).CAL.Range.Value))
                    PictureBox1.Refresh()
                    'change Display based on duel mdoe selection
                Else
                    ' In dual mode the B-scan replaces whatever the selected viewport held, and
                    ' only that viewport is repainted.
                    BScanViews(SelectedViewPort) = DFDBScan(SelectedNode)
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
        End If
    End Sub


    Private Sub Btn_Alog_Panel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Btn_Alog_Panel.MouseDown
    End Sub

    Private Sub Trv_Alogs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Trv_Alogs.MouseDown
        ' The store/delete menu opens only on a right-click with a selection, and only for
        ' top-level nodes. The save and delete handlers read those nodes' Tag as a file index.
        If Trv_Alogs.SelectedIndex <> -1 AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            If Trv_Alogs.SelectedNode.Level = 0 Then
                Ctx_StoreDelete.Show(Trv_Alogs, e.Location)
            End If
        End If

    End Sub

    Private Sub Atv_Panels_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Atv_Panels.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Index 0 is excluded, so the first node never starts a drag. The node's Tag string is
            ' the drag payload.
            If Atv_Panels.SelectedIndex > 0 Then
                SelectedNode = Atv_Panels.SelectedNode.Tag
                If SelectedNode <> Nothing Then
                    Me.DoDragDrop(SelectedNode, DragDropEffects.Copy)
                End If
            End If
        ElseIf (e.Button = Windows.Forms.MouseButtons.Right) Then
            ' A right-click only records the Tag in SelectedNode and shows the selected index in a
            ' message box.
            If Atv_Panels.SelectedIndex > 0 Then
                SelectedNode = Atv_Panels.SelectedNode.Tag
                MsgBox(Atv_Panels.SelectedIndex)
            End If
        End If
    End Sub

    Private Sub Grp_CP_CalFigures_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grp_CP_CalFigures.Enter
    End Sub

    Private Sub Grp_CP_Measurement_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grp_CP_Measurement.Enter
    End Sub

    Private Sub Trv_BScans_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Trv_BScans.MouseDown
        ' Same rule as the panel tree: index 0 and untagged nodes never start a drag.
        If Trv_BScans.SelectedIndex > 0 Then
            If Trv_BScans.SelectedNode.Tag <> Nothing Then
                SelectedNode = Trv_BScans.SelectedNode.Tag
                Me.DoDragDrop(SelectedNode, DragDropEffects.Copy)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Downloads the current settings into file slot 0 when connected. The quick-download progress
    ''' bar is swapped in for the duration and restored to the transfer bar at the end, whether or
    ''' not a connection existed.
    ''' </summary>
    Public Sub Get_Current_Settings()
        Dim Resp As String = ""
        Download_ProgressBar = Quickdownload_Progress
        Call Set_ProgressBar(0)
        If (Frm_MainContainer.Get_DFDConnected_State = True) Then
            ' Centres the communications window over the main container.
            Frm_Communications.Top = Frm_MainContainer.Top + (Frm_MainContainer.Height - Frm_Communications.Height) / 2
            Frm_Communications.Left = Frm_MainContainer.Left + (Frm_MainContainer.Width - Frm_Communications.Width) / 2
            Frm_Communications.Show()
            Frm_Communications.Set_Text_Label(My.Resources.RS_Current_Settings)

            ' Slot 0 is marked loaded and named before any command is sent, so it keeps that state
            ' even if the download fails.
            PCDataFile(0).IsLoaded = True
            PCDataFile(0).Filename = "Current Settings"
            Resp = write_com("ARM", "", False, False, 0, False, Chr(13))
            ' The download goes ahead only when the reply to "ARM" contains no "6"; otherwise a
            ' communications error is shown.
            If InStr(Resp, 6) = 0 Then
                Try
                    ' Get_Alog fills slot 0 before "ALM" is sent and the file view is rebuilt. Any
                    ' exception in this block is reported as error 2006.
                    Get_Alog(0, 0, True)

                    Resp = write_com("ALM", "", False, False, 0, False, Chr(13))
                    PictureBox1.Refresh()
                    Call Populate_File_View()
                    Frm_Communications.Hide()

                Catch

                    MsgBox(My.Resources.RS_ErrorCode + "2006 - Error Downloading Waveform")
                End Try

            Else
                MsgBox(My.Resources.RS_CommError)
            End If

        End If
        Download_ProgressBar = Transfer_ProgressBar
    End Sub

    Private Sub CtxItem_SavePlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtxItem_SavePlan.Click
        Dim SelectedIndex As String
        ' The node's Tag holds the file index as text, and CInt converts it for the save call.
        SelectedIndex = Trv_Alogs.SelectedNode.Tag
        Call Frm_MainContainer.Save_DFDStruct_to_File(CInt(SelectedIndex))

    End Sub

    Private Sub Ctx_StoreDelete_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Ctx_StoreDelete.Opening

    End Sub

    Private Sub CtxMI_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtxMI_Delete.Click
        Dim SelectedIndex As String
        SelectedIndex = Trv_Alogs.SelectedNode.Tag
        ' Clears the loaded flag and reinitialises the slot, passing 4 as
        ' ReInitialise_PCDataFileStruct's second argument. Rebuilding the file view then removes
        ' the entry from the tree.
        PCDataFile(SelectedIndex).IsLoaded = False
        ReInitialise_PCDataFileStruct(SelectedIndex, 4)
        Populate_File_View()

    End Sub

    Private Sub Trv_Alogs_NodeDragStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trv_Alogs.NodeDragStart
        ' Drags start only from tagged nodes past index 0. The -1 test is subsumed by the > 0
        ' test.
        If Trv_Alogs.SelectedIndex <> -1 Then
            If Trv_Alogs.SelectedIndex > 0 Then
                If Trv_Alogs.SelectedNode.Tag <> Nothing Then
                    SelectedNode = Trv_Alogs.SelectedNode.Tag
                    Me.DoDragDrop(SelectedNode, DragDropEffects.Copy)
                End If

            End If
        End If
    End Sub

    Private Sub PictureBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_ViewPort2.MouseClick
        Dim Path As String
        Path = Application.UserAppDataPath & "\ASCANIMAGE.bmp"
        ' A right-click on viewport 2 shows the clipboard context menu; other buttons are ignored.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Ctx_Clipboard.Refresh()
            Ctx_Clipboard.Show()
        End If
    End Sub

    ''' <summary>
    ''' Holds one Boolean per Alog tab name plus the number of the viewport they go with.
    ''' </summary>
    Private Structure T_Alog_Tabs
        Dim Notes As Boolean
        Dim Cal As Boolean
        Dim TX As Boolean
        Dim Measurement As Boolean
        Dim Gates As Boolean
        Dim AVG As Boolean
        Dim DAC As Boolean
        Dim AWS As Boolean
        Dim AGC As Boolean
        Dim TCG As Boolean
        Dim Utils As Boolean
        Dim BEA As Boolean
        Dim API As Boolean
        Dim ActiveViewPort As Integer
    End Structure

    ''' <summary>
    ''' Same flags as T_Alog_Tabs, but with PCal in place of Cal, and with no TX, Measurement or
    ''' viewport field.
    ''' </summary>
    Private Structure T_Panal_Tabs
        Dim Notes As Boolean
        Dim PCal As Boolean
        Dim Gates As Boolean
        Dim AVG As Boolean
        Dim DAC As Boolean
        Dim AWS As Boolean
        Dim AGC As Boolean
        Dim TCG As Boolean
        Dim Utils As Boolean
        Dim BEA As Boolean
        Dim API As Boolean
    End Structure

End Class
