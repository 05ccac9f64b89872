Imports System.Drawing

''' <summary>
''' xUnit makes a new instance for each test, so the field initializer and the constructor set the
''' waveform screen up again before every test, while the main form itself is shared.
''' </summary>
Public Class WaveformTests

    ''' <summary>
    ''' This runs first for each instance and empties the messages and answers left by an earlier
    ''' test.
    ''' </summary>
    Private ReadOnly Main As Frm_MainContainer = TestUI.MainWindow()
    Private Screen As Frm_Waveform

    Public Sub New()
        TestUI.Run(Sub()
                       ' Loaded records are cleared and example.dfd goes into file slot 1, which
                       ' is why the drops below name items such as A,1,1.
                       ReInitialise_PCData()
                       ReadDatafromFile(TestUI.DataFile("example.dfd"), 1)
                       Main.RTab_Waveforms_display()
                       Screen = TestUI.Forms().Frm_Waveform
                       ' The A-scan view with the alog panel is where PictureBox1 has its 602 by
                       ' 472 size, the size the panels test returns to.
                       Main.Btn_AScanView.RaiseClick()
                       Screen.Btn_Alog_Panel.RaiseClick()
                   End Sub)
    End Sub

    ''' <summary>How many pixels of the viewport have the colour, as it paints itself.</summary>
    Private Shared Function Pixels(ByVal Viewport As PictureBox, ByVal Colour As Color) As Integer
        ' Counts exact ARGB matches in a bitmap the viewport paints into. The index walks the rows
        ' left to right, so with a width of 602, index 1205 is x 1, y 2.
        Using Image As New Bitmap(Viewport.Width, Viewport.Height)
            Viewport.DrawToBitmap(Image, New Rectangle(0, 0, Viewport.Width, Viewport.Height))
            Return Enumerable.Range(0, Image.Width * Image.Height).Count(Function(i) Image.GetPixel(i Mod Image.Width, i \ Image.Width).ToArgb() = Colour.ToArgb())
        End Using
    End Function

    <Fact>
    Public Sub RecordsDroppedOnViewportOneAreDrawnWithTheirSettings()
        TestUI.Run(Sub()
                       ' The point is relative to the screen form. DropOnWaveform adds the main
                       ' window's desktop location, plus 136 down, to make the screen coordinates
                       ' the handler expects.
                       TestUI.DropOnWaveform("A,1,1", New Point(300, 200))
                       Assert.True(Pixels(Screen.PictureBox1, Color.Lime) > 100)
                       Assert.True(Pixels(Screen.PictureBox1, Color.Yellow) > 100)
                       Assert.Equal({"100.0", "Full Rectification", "On", "20", "DAC & -6/-12dB"},
                                    {Screen.Lbl_Range.Text, Screen.Lbl_Detect.Text, Screen.Lbl_G1_State.Text, Screen.Lbl_G1_Start.Text, Screen.Lbl_DAC_CurveSelect.Text})
                       Assert.Equal("Weld A1", Screen.Txt_Label.Text)
                       Assert.True(Screen.TAB_DAC.Visible AndAlso Screen.TAB_GATES.Visible)
                       Assert.False(Screen.TAB_AVG.Visible)
                       TestUI.DropOnWaveform("A,1,2", New Point(300, 200))
                       ' A,1,2 hides the DAC tab and leaves none of the yellow pixels of A,1,1, so
                       ' the viewport is repainted rather than drawn over.
                       Assert.False(Screen.TAB_DAC.Visible)
                       Assert.Equal(0, Pixels(Screen.PictureBox1, Color.Yellow))
                       TestUI.DropOnWaveform("P,1,2", New Point(300, 200))
                       Assert.Equal("Plate scan", Screen.Txt_Label.Text)
                       TestUI.DropOnWaveform("B,1,1", New Point(300, 200))
                       ' A B-scan fills much of the viewport with slate gray, hence the higher
                       ' threshold of 1000 pixels.
                       Assert.True(Pixels(Screen.PictureBox1, Color.SlateGray) > 1000)
                       Assert.Equal("Corrosion map 1", Screen.Txt_Label.Text)
                       TestUI.DropOnWaveform("A,1,3", New Point(100, 200))
                       ' A drop at x 100 is not taken by viewport 1, so the B-scan's label stays.
                       Assert.Equal("Corrosion map 1", Screen.Txt_Label.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub OnlyTheNotesCalibrationTransmitterAndMeasurementTabsShowAtFirst()
        TestUI.Run(Sub()
                       ' A new Frm_Waveform, not the default instance the other tests share, shows
                       ' its tabs as they are before any record arrives; Using disposes it.
                       Using Fresh As New Frm_Waveform
                           Fresh.Show()
                           Dim Shown = Fresh.Tab_CalibrationData.Tabs.Cast(Of DevComponents.DotNetBar.TabItem)().Where(Function(Tab) Tab.Visible)
                           Assert.Equal({"TAB_NOTES", "TAB_CAL", "TAB_TX", "TAB_MEA"}, Shown.Select(Function(Tab) Tab.Name))
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub PanelsViewAndBackToAlogs()
        TestUI.Run(Sub()
                       TestUI.DropOnWaveform("P,1,1", New Point(300, 200))
                       Screen.Btn_Panels_Panel.RaiseClick()
                       ' The panels view halves the viewport, so 602 by 472 becomes 301 by 236.
                       Assert.Equal(New Size(301, 236), Screen.PictureBox1.Size)
                       Assert.True(Screen.TAB_PANELCAL.Visible)
                       Assert.False(Screen.TAB_CAL.Visible)
                       ' The panel tree nests three levels deep; a panel's text joins its number
                       ' and its label.
                       Assert.Equal("1 - Weld A reference", Screen.Atv_Panels.Nodes(0).Nodes(0).Nodes(0).Text)
                       Assert.Equal("40.0", Screen.Txt_CP_Gain.Text)
                       Screen.Btn_Alog_Panel.RaiseClick()
                       Assert.Equal(New Size(602, 472), Screen.PictureBox1.Size)
                       Assert.True(Screen.TAB_CAL.Visible)
                       Assert.False(Screen.TAB_PANELCAL.Visible)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Loads a second file beside example.dfd into the trees' first two slots: a copy whose panel 2
    ''' and B-scan 2 have other labels.
    ''' </summary>
    Private Sub LoadSecondFile()
        ' The copy differs from example.dfd only in the two replaced labels, so nodes from the two
        ' files can be told apart by their text.
        Dim Second As String = Path.Combine(TestUI.NewFolder(), "site2.dfd")
        File.WriteAllText(Second, File.ReadAllText(TestUI.DataFile("example.dfd")).Replace("Label=Plate scan", "Label=Nozzle scan").Replace("Label=Corrosion map 2", "Label=Pipe map 2"))
        ' example.dfd goes to slot 0, and the copy overwrites slot 1, which the constructor had
        ' filled with example.dfd.
        ReadDatafromFile(TestUI.DataFile("example.dfd"), 0)
        ReadDatafromFile(Second, 1)
    End Sub

    ''' <summary>Shows the B-scans tree, as the instrument being connected does.</summary>
    Private Sub ShowBScans()
        ' Model type 5 and the connected state are set before the layout pass. After that pass the
        ' B-scans button must be visible for the click to reach it.
        Ref_Info_DFD.Modeltype = 5
        Main.Set_DFDConnected_State(True)
        Screen.PerformLayout()
        Assert.True(Screen.PBtn_BScans.Visible)
        Screen.PBtn_BScans.RaiseClick()
    End Sub

    <Fact>
    Public Sub DoubleClickingABScanOfTheSecondFileDrawsItWithItsGates()
        TestUI.Run(Sub()
                       LoadSecondFile()
                       ShowBScans()
                       Assert.False(Screen.TAB_CAL.AttachedControl.Visible)
                       ' The second branch holds the copy: its group's second B-scan carries the
                       ' replaced label Pipe map 2.
                       Dim BScan = Screen.Trv_BScans.Nodes(1).Nodes(0).Nodes(1)
                       Assert.Equal("2 - Pipe map 2", BScan.Text)
                       TestUI.DoubleClickNode(Screen.Trv_BScans, BScan)
                       Assert.True(Pixels(Screen.PictureBox1, Color.SlateGray) > 1000)
                       Assert.Equal({"Pipe map 2", "50.0"}, {Screen.Txt_Label.Text, Screen.Lbl_Range.Text})
                       TestUI.DoubleClickNode(Screen.Trv_BScans, BScan)
                       Assert.True(Screen.TAB_GATES.Visible)
                       Assert.Equal({"On", "5"}, {Screen.Lbl_G1_State.Text, Screen.Lbl_G1_Start.Text})
                       Assert.Equal("Full Rectification", ReportData.AMP.Detector.Value)
                       ' The file keeps the gate state as 1 where the screen shows On. DFDBScan is
                       ' indexed by the B-scan number, 2, and GATE counts from 0 for gate 1.
                       Assert.Equal("1", PCDataFile(1).DFDBScan(2).GATE(0).State.Value)
                       ' The connected state is set back because later tests share the main form.
                       Main.Set_DFDConnected_State(False)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ADoubleClickOnTheEmptyAreaOfATreeChangesNothing()
        TestUI.Run(Sub()
                       LoadSecondFile()
                       ShowBScans()
                       ' With Nothing, the press lands 5 pixels in from the bottom left of the
                       ' tree's view.
                       TestUI.DoubleClickNode(Screen.Trv_BScans, Nothing)
                       Screen.Btn_Panels_Panel.RaiseClick()
                       ' The label is read after the switch to panels, so only the empty
                       ' double-click below could change it.
                       Dim Shown As String = Screen.Txt_Label.Text
                       TestUI.DoubleClickNode(Screen.Atv_Panels, Nothing)
                       Assert.Null(Screen.Trv_BScans.SelectedNode)
                       Assert.Null(Screen.Atv_Panels.SelectedNode)
                       Assert.Equal(Shown, Screen.Txt_Label.Text)
                       Main.Set_DFDConnected_State(False)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickingAPanelOfTheSecondFileShowsItWithItsCaptions()
        TestUI.Run(Sub()
                       LoadSecondFile()
                       Main.Btn_CalibrationView.RaiseClick()
                       Screen.Btn_Panels_Panel.RaiseClick()
                       ' The second file's branch, its group and then its second panel, relabelled
                       ' in the copy.
                       Dim Panel = Screen.Atv_Panels.Nodes(1).Nodes(0).Nodes(1)
                       Assert.Equal("2 - Nozzle scan", Panel.Text)
                       TestUI.DoubleClickNode(Screen.Atv_Panels, Panel)
                       Assert.Equal({"Nozzle scan", "50.0", "44.0"}, {Screen.Txt_Label.Text, Screen.Txt_CP_Range.Text, Screen.Txt_CP_Gain.Text})
                       Assert.Equal({"Range", "Delay", "Velocity"}, {Screen.Lbl_CP_Range.Text, Screen.Lbl_CP_Delay.Text, Screen.Lbl_CP_Velocity.Text})
                       ' The group node above the panels is not a panel, so double-clicking it
                       ' leaves the shown panel in place.
                       TestUI.DoubleClickNode(Screen.Atv_Panels, Screen.Atv_Panels.Nodes(1).Nodes(0))
                       Assert.Equal("Nozzle scan", Screen.Txt_Label.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub APanelShowsSettingsThatAreNotAvailableOrEmptyAndItsAgcOn()
        Dim Marked As String = Path.Combine(TestUI.NewFolder(), "marked.dfd")
        ' Volts and height become N/A, AGC mode becomes 1 and the video colour becomes empty. Run
        ' rethrows handler exceptions, so an empty colour that broke painting would fail the test.
        File.WriteAllText(Marked, File.ReadAllText(TestUI.DataFile("example.dfd")).Replace("TX.Volts=2", "TX.Volts=N/A").Replace(
                          "MEAS.height=1500", "MEAS.height=N/A").Replace("AGC.mode=0", "AGC.mode=1").Replace("VIDEO.Colour=0", "VIDEO.Colour="))
        TestUI.Run(Sub()
                       ReadDatafromFile(Marked, 0)
                       ' A click on a viewport of the split view shows its alog's settings alone.
                       Main.Btn_SplitView.RaiseClick()
                       ' The file sits in slot 0, hence A,0,1. In split view, viewport 4 spans x
                       ' 529 to 829 and y 239 to 474, so the point 600, 300 falls inside it.
                       TestUI.DropOnWaveform("A,0,1", New Point(600, 300))
                       GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(
                           Screen.Pic_ViewPort4, New Object() {EventArgs.Empty})
                       ' AGC mode 1 reads On, and N/A is shown as it stands.
                       Assert.Equal({"On", "N/A"}, {Screen.Lbl_AGC_Mode.Text, Screen.Lbl_Height.Text})
                       Main.Btn_CalibrationView.RaiseClick()
                       Screen.Btn_Panels_Panel.RaiseClick()
                       TestUI.DoubleClickNode(Screen.Atv_Panels, Screen.Atv_Panels.Nodes(0).Nodes(0).Nodes(0))
                       Assert.Equal({"N/A", "N/A", "N/A"}, {Screen.Lbl_Volts.Text, Screen.Txt_CP_Volts.Text, ReportData.TX.Volts.Value})
                       Assert.Equal({"N/A", "N/A"}, {Screen.Lbl_Height.Text, Screen.Txt_CP_Height.Text})
                       Assert.True(Screen.TAB_AGC.Visible)
                       ' The report data keeps the wording On rather than the stored 1.
                       Assert.Equal({"On", "On"}, {Screen.Lbl_AGC_Mode.Text, ReportData.AGC.mode.Value})
                   End Sub)
    End Sub

    <Fact>
    Public Sub SplitAndActiveViewsMakeTheClickedViewportActive()
        TestUI.Run(Sub()
                       Main.Btn_SplitView.RaiseClick()
                       Assert.True(Screen.Pic_ViewPort4.Visible)
                       Assert.Equal(New Rectangle(529, 239, 301, 236), Screen.Pic_ViewPort4.Bounds)
                       ' A,1,2 lands in viewport 4 and A,1,1 lands at 300, 100. Clicking viewport
                       ' 4 then moves the active marker onto it and shows Weld A2's label.
                       TestUI.DropOnWaveform("A,1,2", New Point(600, 300))
                       TestUI.DropOnWaveform("A,1,1", New Point(300, 100))
                       GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(
                           Screen.Pic_ViewPort4, New Object() {EventArgs.Empty})
                       Assert.Equal(Screen.Pic_ViewPort4.Location, Screen.Lbl_ActiveText.Location)
                       Assert.Equal("Weld A2", Screen.Txt_Label.Text)
                       Main.Btn_ActiveView.RaiseClick()
                       ' Active view puts viewport 5 at full size at x 225 and shrinks PictureBox1
                       ' to a quarter: 602 / 4 and 472 / 4 give 150 by 118, rounded down.
                       Assert.Equal(New Rectangle(225, 0, 602, 472), Screen.Pic_ViewPort5.Bounds)
                       Assert.Equal(New Size(150, 118), Screen.PictureBox1.Size)
                       Assert.True(Pixels(Screen.Pic_ViewPort5, Color.Yellow) > 100)
                       Main.Btn_CalibrationView.RaiseClick()
                       Assert.False(Screen.Pic_ViewPort5.Visible)
                       ' Calibration view hides viewport 5 and moves the calibration tabs down to
                       ' y 240.
                       Assert.Equal(New Point(225, 240), Screen.Tab_CalibrationData.Location)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheAScanIsCopiedToTheClipboardFromItsMenu()
        TestUI.Run(Sub()
                       TestUI.DropOnWaveform("A,1,1", New Point(300, 200))
                       ' A right click at 10, 10 raises the context menu. The clipboard needs the
                       ' STA user-interface thread that TestUI runs.
                       GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(
                           Screen.PictureBox1, New Object() {New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0)})
                       Assert.True(Screen.Ctx_Clipboard.Visible)
                       Screen.CtxMenu_ClipboardAlog.PerformClick()
                       Assert.True(Clipboard.ContainsImage())
                   End Sub)
        ' Messages is read after Run returns; the copy's message box was answered with OK while
        ' the menu click was still running.
        Assert.Equal({"AScan Copied to Clipboard"}, TestUI.Messages)
    End Sub

End Class
