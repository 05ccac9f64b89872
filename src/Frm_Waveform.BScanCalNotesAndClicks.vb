' Fills the settings panels (CAL, AMP, TX, GATE, MEAS, UTILS, VIDEO and notes) of the waveform
' form from one stored record, and builds ReportData alongside them. Display_Cal copies each
' section into ReportData, then overwrites chosen coded fields with the text shown in their
' labels, so the report holds readable values. It ends by calling DisplayNotes, which splits the
' free-text note across three boxes. The viewport click handlers pick a record from ViewPortData
' by index and pass it to Display_Cal; in the second dual-view mode they first copy it into slot
' 5. The clipboard and context-menu handlers capture PictureBox1 as an image and place the menu at
' the cursor.
Partial Public Class Frm_Waveform
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' ReportData is prepared and the panel cleared first. Each section is then handled in the same
    ''' order: copy the whole section from DFD into ReportData, fill the labels, then write each
    ''' decoded label text back over the coded field. The section copy has to come before the
    ''' write-backs, or they would be lost. Each lookup table is passed with a raw stored value to
    ''' IsTextNumeric, and its result becomes the label text.
    ''' </summary>
    Sub Display_Cal(ByVal DFD As T_BScanStore)
        'Creates all the readable text for the Cal and AMP windows

        On Error Resume Next
        Dim Frequencies() As String = {"1MHz", "2.25MHz", "5MHz", "10MHz", "15MHz", "Wide"}
        Dim Detector() As String = {"-Ve HW", "+Ve HW", "Full Rectification", "RF"}
        Dim Volts() As String = {"100V", "150V", "200V", "250V", "300V", "350V", "400V", "450"}
        Dim Measures() As String = {"Monitor", "Depth", "E-E", "TRIG", "G1-G2", "F-F", "Rubbish"}
        Dim Meas_Trig() As String = {"Flat", "Concave", "Convex"}
        Dim Meas_HUD() As String = {"Off", "On", "On", "On", "On", "On", "On", "On", "On", "On", "On"}
        Dim Meas_HUD2() As String = {"Off", "Beampath distance", "Surface Distance", "Depth", "Height", "F-F"}
        Dim DAC_Mode() As String = {"Off", "-", "On"}
        Dim DAC_Curve() As String = {"DAC", "DAC & -6/-12dB", "DAC & -6/-14dB", "DAC & -2/-6/-10dB", "DAC & -2dB", "DAC & -6dB", "DAC & -10dB"}
        Dim DAC_Trigger() As String = {"DAC", "DAC -2dB", "DAC -6dB", "DAC -10dB", "DAC -12dB", "DAC -14dB", "Gate Trigger"}
        Dim AWS_Mode() As String = {"Off", "Set AWS reference level", "On"}
        Dim Units() As String = {"Metric", "Imperial", "Microseconds"}
        Dim Click() As String = {"Off", "Key Click", "Wheel Click", "Both"}
        Dim Smooth() As String = {"Off", "Smooth", "Fill"}
        Dim Alarm() As String = {"On", "Off"}
        Dim Screen_Type() As String = {"PAL", "NTSC"}
        Dim Graticule() As String = {"Off", "Full", "Sparse", "50%", "1/2 Skip", ""}
        Dim Damping() As String = {"50", "400"}
        Dim API_State() As String = {"OFF", "REF", "ON"}
        Dim TCG_Curve() As String = {"On", "Off"}
        Dim Ref_Type() As String = {"Backwall", "Flat Bottom", "Side drilled hole"}
        Dim AVG_Trigger() As String = {"Trigger on curve", "", "", "", "", "", "Trigger on Gate"}
        Dim AVG_Mode() As String = {"Off", "Set Probe", "Set Attenuation", "Set Reference", "Set Signal", "On"}
        Dim TCG_Mode() As String = {"Off", "", "On"}

        InitialiseDFDTypeStruct(ReportData)
        ClearPanel(ReportData)

        ' The CAL section is copied whole and shown raw, so its report values stay exactly as
        ' stored.
        ReportData.CAL = DFD.CAL
        Lbl_Range.Text = DFD.CAL.Range.Value
        Lbl_Delay.Text = DFD.CAL.Delay.Value
        Lbl_Velocity.Text = DFD.CAL.Velocity.Value
        Lbl_Zero.Text = DFD.CAL.Zero.Value
        Lbl_Gain.Text = DFD.CAL.Gain.Value
        Lbl_RefGain.Text = DFD.CAL.RefGain.Value

        ReportData.AMP = DFD.AMP
        ' When no frequency text is stored, the Frequency value is shown instead and also put into
        ' FreqString, so the report gets that value rather than N/A.
        If DFD.AMP.FreqString.Value = "N/A" Then
            Lbl_Freq.Text = DFD.AMP.Frequency.Value
            ReportData.AMP.FreqString.Value = Lbl_Freq.Text
        Else
            Lbl_Freq.Text = DFD.AMP.FreqString.Value
        End If
        ' An N/A detector stays N/A in both label and report; any other value is decoded through
        ' the Detector table.
        If DFD.AMP.Detector.Value = "N/A" Then
            Lbl_Detect.Text = "N/A"
            ReportData.AMP.Detector.Value = Lbl_Detect.Text
        Else
            Lbl_Detect.Text = IsTextNumeric(Detector, DFD.AMP.Detector.Value)
            ReportData.AMP.Detector.Value = Lbl_Detect.Text
        End If
        Lbl_Contour.Text = DFD.AMP.Contour.Value
        Lbl_Reject.Text = DFD.AMP.Reject.Value
        Dim Pulse() As String = {"Single", "Double"}

        ' Pulse mode is decoded with the Pulse table, while TxWidth and PRFMax are shown as
        ' stored.
        ReportData.TX = DFD.TX
        Lbl_Type.Text = IsTextNumeric(Pulse, DFD.TX.mode.Value)
        ReportData.TX.mode.Value = Lbl_Type.Text
        Lbl_TxWidth.Text = DFD.TX.Width.Value
        ' A record with a Damping value shows it under Damping's own Tag caption, decoded through
        ' the Volts table. Otherwise the Edge setting fills the same two labels raw, and
        ' ReportData keeps Edge exactly as copied above.
        If DFD.TX.Damping.Value <> "N/A" Then
            Lbl_Edge_Name.Text = DFD.TX.Damping.Tag
            Lbl_Edge.Text = IsTextNumeric(Volts, DFD.TX.Damping.Value)
            ReportData.TX.Damping.Value = Lbl_Edge.Text
        Else
            Lbl_Edge_Name.Text = DFD.TX.Edge.Tag
            Lbl_Edge.Text = DFD.TX.Edge.Value
        End If

        Lbl_TXPRFMax.Text = DFD.TX.PRFMax.Value
        ' InStr returns the 1-based position of N/A, or 0 if it is absent, and any nonzero result
        ' counts as True. Any value containing N/A anywhere, such as position 1 for exactly N/A,
        ' is shown as N/A.
        If InStr(DFD.TX.Volts.Value, "N/A") Then
            Lbl_Volts.Text = "N/A"
            ReportData.TX.Volts.Value = Lbl_Volts.Text
        Else
            Lbl_Volts.Text = IsTextNumeric(Volts, DFD.TX.Volts.Value)
            ReportData.TX.Volts.Value = Lbl_Volts.Text
        End If


        ' "N/A" states are set to 0 so the Val tests below treat those gates as off. This must run
        ' before the tests, on this call's own copy of the gates, which the report then takes, so
        ' the stored codes stay.
        DFD.GATE = CType(DFD.GATE.Clone(), GATEType())
        If DFD.GATE(0).State.Value = "N/A" Then DFD.GATE(0).State.Value = 0
        If DFD.GATE(1).State.Value = "N/A" Then DFD.GATE(1).State.Value = 0
        If DFD.GATE(2).State.Value = "N/A" Then DFD.GATE(2).State.Value = 0
        ' After this assignment ReportData.GATE and DFD.GATE are the same array, so writing On or
        ' Off into a ReportData gate state also changes what DFD.GATE reads. For that reason the
        ' tab test and each gate's own test run before that gate's state is replaced, since Val of
        ' On gives 0.
        ReportData.GATE = DFD.GATE

        ' Val reads the leading number of the state and yields 0 for text. A state of 2 counts as
        ' on, while 0 or a converted N/A counts as off; the gates tab shows if any of the three is
        ' on.
        If Val(DFD.GATE(0).State.Value) > 0 Or _
           Val(DFD.GATE(1).State.Value) > 0 Or _
           Val(DFD.GATE(2).State.Value) > 0 Then
            TAB_GATES.Visible = True
        Else
            TAB_GATES.Visible = False
        End If

        ' Each gate follows the same pattern. When it is on, its group box is shown with start,
        ' width (in the Stop label) and level; when it is off, the box is hidden and its labels
        ' emptied. Either way the report state becomes On or Off.
        If Val(DFD.GATE(0).State.Value) > 0 Then
            GrpBox_Gate1.Visible = True
            Lbl_G1_State.Text = "On"
            ReportData.GATE(0).State.Value = Lbl_G1_State.Text
            Lbl_G1_Start.Text = DFD.GATE(0).Start.Value
            Lbl_G1_Stop.Text = DFD.GATE(0).Width.Value
            Lbl_G1_Level.Text = DFD.GATE(0).Level.Value
        Else
            GrpBox_Gate1.Visible = False
            Lbl_G1_State.Text = "Off"
            ReportData.GATE(0).State.Value = Lbl_G1_State.Text
            Lbl_G1_Start.Text = ""
            Lbl_G1_Stop.Text = ""
            Lbl_G1_Level.Text = ""
        End If
        If Val(DFD.GATE(1).State.Value) > 0 Then
            GrpBox_Gate2.Visible = True
            Lbl_G2_State.Text = "On"
            ReportData.GATE(1).State.Value = Lbl_G2_State.Text
            Lbl_G2_Start.Text = DFD.GATE(1).Start.Value
            Lbl_G2_Stop.Text = DFD.GATE(1).Width.Value
            Lbl_G2_Level.Text = DFD.GATE(1).Level.Value
        Else
            GrpBox_Gate2.Visible = False
            Lbl_G2_State.Text = "Off"
            ReportData.GATE(1).State.Value = Lbl_G2_State.Text
            Lbl_G2_Start.Text = ""
            Lbl_G2_Stop.Text = ""
            Lbl_G2_Level.Text = ""
        End If
        If Val(DFD.GATE(2).State.Value) > 0 Then
            GrpBox_GateIFT.Visible = True
            Lbl_IFT_State.Text = "On"
            ReportData.GATE(2).State.Value = Lbl_IFT_State.Text
            Lbl_IFT_Start.Text = DFD.GATE(2).Start.Value
            Lbl_IFT_Stop.Text = DFD.GATE(2).Width.Value
            Lbl_IFT_Level.Text = DFD.GATE(2).Level.Value
        Else
            GrpBox_GateIFT.Visible = False
            Lbl_IFT_State.Text = "Off"
            ReportData.GATE(2).State.Value = Lbl_IFT_State.Text
            Lbl_IFT_Start.Text = ""
            Lbl_IFT_Stop.Text = ""
            Lbl_IFT_Level.Text = ""
        End If

        ReportData.MEAS = DFD.MEAS
        Lbl_MeasMode.Text = IsTextNumeric(Measures, DFD.MEAS.mode.Value)
        ReportData.MEAS.mode.Value = Lbl_MeasMode.Text
        Lbl_Trig_mode.Text = IsTextNumeric(Meas_Trig, DFD.MEAS.Trigger.Value)
        ReportData.MEAS.Trigger.Value = Lbl_Trig_mode.Text
        ' Hud is decoded only when present. A usable Hud2 is checked second, so it replaces the
        ' Hud text in both the label and the report.
        If DFD.MEAS.Hud.Value <> "N/A" Then
            Lbl_Hud.Text = IsTextNumeric(Meas_HUD, DFD.MEAS.Hud.Value)
            ReportData.MEAS.Hud.Value = Lbl_Hud.Text
        End If
        ' VB string equality treats Nothing as equal to an empty string, so this test excludes
        ' both.
        If DFD.MEAS.Hud2.Value <> "N/A" And DFD.MEAS.Hud2.Value <> vbNullString Then
            Lbl_Hud.Text = IsTextNumeric(Meas_HUD2, DFD.MEAS.Hud2.Value)
            ReportData.MEAS.Hud.Value = Lbl_Hud.Text
        End If
        Lbl_TMin.Text = IsTextNumeric(Meas_HUD, DFD.MEAS.TMin.Value)


        ReportData.MEAS.TMin.Value = Lbl_TMin.Text
        Lbl_Distance.Text = DFD.MEAS.Distance.Value

        ' An empty height leaves Lbl_Height untouched. A value of 2000 or more, e.g. 2500, is
        ' shown and reported as --. A smaller value, e.g. 12.5, is shown as stored, and the report
        ' keeps the copied value.
        If DFD.MEAS.height.Value <> "" Then
            If Val(DFD.MEAS.height.Value) >= 2000 Then
                Lbl_Height.Text = "--"
                ReportData.MEAS.height.Value = Lbl_Height.Text
            Else
                Lbl_Height.Text = DFD.MEAS.height.Value
            End If
        End If
        Lbl_Blank.Text = DFD.MEAS.Blanking.Value
        Lbl_Angle.Text = DFD.MEAS.Angle.Value
        Lbl_Thick.Text = DFD.MEAS.Thick.Value
        Lbl_Xoff.Text = DFD.MEAS.Offset.Value
        Lbl_TXPRFMax.Text = DFD.TX.PRFMax.Value

        ' Units, click, smoothing and alarm codes, and the video mode and graticule codes, are
        ' decoded the same way and written back. Brightness is shown raw.
        Lbl_Utils_Units.Text = IsTextNumeric(Units, DFD.UTILS.Units.Value)
        ReportData.UTILS.Units.Value = Lbl_Utils_Units.Text
        Lbl_Utils_Click.Text = IsTextNumeric(Click, DFD.UTILS.Click.Value)
        ReportData.UTILS.Click.Value = Lbl_Utils_Click.Text
        Lbl_Utils_Smooth.Text = IsTextNumeric(Smooth, DFD.UTILS.Smooth.Value)
        ReportData.UTILS.Smooth.Value = Lbl_Utils_Smooth.Text
        Lbl_Units_Alarm.Text = IsTextNumeric(Alarm, DFD.UTILS.Alarm.Value)
        ReportData.UTILS.Alarm.Value = Lbl_Units_Alarm.Text
        Lbl_Screen_Type.Text = IsTextNumeric(Screen_Type, DFD.VIDEO.mode.Value)
        ReportData.VIDEO.mode.Value = Lbl_Screen_Type.Text
        Lbl_Brightness.Text = DFD.VIDEO.Brightness.Value
        Lbl_Graticle.Text = IsTextNumeric(Graticule, DFD.VIDEO.Graticule.Value)
        ReportData.VIDEO.Graticule.Value = Lbl_Graticle.Text

        On Error Resume Next
        ' Only a value DigitQ accepts is converted with CInt and used as the row of
        ' DFD_Screen_Colour, whose columns 0, 1 and 2 fill the text, trace and background colour
        ' labels. Only the text colour goes into the report. Any other value leaves all three
        ' colour labels as they were.
        If DigitQ(DFD.VIDEO.Colour.Value) = True Then
            Lbl_Text_Colour.Text = DFD_Screen_Colour(CInt(DFD.VIDEO.Colour.Value), 0)
            ReportData.VIDEO.Colour.Value = Lbl_Text_Colour.Text
            Lbl_Trace_Colour.Text = DFD_Screen_Colour(CInt(DFD.VIDEO.Colour.Value), 1)
            Lbl_Background_Colour.Text = DFD_Screen_Colour(CInt(DFD.VIDEO.Colour.Value), 2)
        End If

        ' Notes are handled last and receive the record's validity flag, which decides whether
        ' they are shown or blanked.
        DisplayNotes(DFD.Notes, DFD.IsValid)

    End Sub

    ''' <summary>
    ''' Shows the note fields of a DFDType the same way DisplayNotes does, except that
    ''' ReportData.Notes is not replaced as a whole first. Only label, location, operator and probe
    ''' reach the report here, not the full note text.
    ''' </summary>
    Private Sub DisplayData(ByVal DFD As DFDType)

        If DFD.IsValid Then
            Txt_Label.Text = DFD.Notes.Label.Value
            ReportData.Notes.Label.Value = Txt_Label.Text

            Txt_Location.Text = DFD.Notes.Location.Value
            ReportData.Notes.Location.Value = Txt_Location.Text

            Txt_OperName.Text = DFD.Notes.Operator_Label.Value
            ReportData.Notes.Operator_Label.Value = Txt_OperName.Text

            Txt_Probe.Text = DFD.Notes.Probe.Value
            ReportData.Notes.Probe.Value = Txt_Probe.Text

            ' The note is split into 25-character lines. A 60-character note gives characters
            ' 0-24, 25-49 and 50-59; a 40-character note gives 25 and 15 characters with the third
            ' box empty; 25 characters or fewer stay in the first box.
            If DFD.Notes.Notes.Value.Length > 25 Then
                Txt_Notes1.Text = DFD.Notes.Notes.Value.Substring(0, 25)
                If DFD.Notes.Notes.Value.Length > 50 Then
                    Txt_Notes2.Text = DFD.Notes.Notes.Value.Substring(25, 25)
                    Txt_Notes3.Text = DFD.Notes.Notes.Value.Substring(50, DFD.Notes.Notes.Value.Length - 50)
                Else
                    Txt_Notes2.Text = DFD.Notes.Notes.Value.Substring(25, DFD.Notes.Notes.Value.Length - 25)
                    Txt_Notes3.Text = ""
                End If
            Else
                Txt_Notes1.Text = DFD.Notes.Notes.Value.Substring(0, DFD.Notes.Notes.Value.Length)
                Txt_Notes2.Text = ""
                Txt_Notes3.Text = ""
            End If
        Else
            Txt_Label.Text = ""
            ReportData.Notes.Label.Value = Txt_Label.Text

            Txt_Location.Text = ""
            ReportData.Notes.Location.Value = Txt_Location.Text

            Txt_OperName.Text = ""
            ReportData.Notes.Operator_Label.Value = Txt_OperName.Text

            Txt_Probe.Text = ""
            ReportData.Notes.Probe.Value = Txt_Probe.Text

            Txt_Notes1.Text = ""
            Txt_Notes2.Text = ""
            Txt_Notes3.Text = ""
            ' Refresh invalidates the picture box and repaints it at once, so it is redrawn after
            ' the notes are blanked.
            PictureBox1.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' Shows a record's notes. For a valid record the whole NotesType goes into ReportData first,
    ''' which carries the complete note text to the report; each field is then shown and written
    ''' back. The three note boxes themselves are for display only.
    ''' </summary>
    Private Sub DisplayNotes(ByVal Notes As NotesType, ByVal isValid As Boolean)

        If isValid Then
            ReportData.Notes = Notes
            Txt_Label.Text = Notes.Label.Value
            ReportData.Notes.Label.Value = Txt_Label.Text

            Txt_Location.Text = Notes.Location.Value
            ReportData.Notes.Location.Value = Txt_Location.Text

            Txt_OperName.Text = Notes.Operator_Label.Value
            ReportData.Notes.Operator_Label.Value = Txt_OperName.Text

            Txt_Probe.Text = Notes.Probe.Value
            ReportData.Notes.Probe.Value = Txt_Probe.Text

            ' A note of exactly 50 characters takes the inner else branch: the second box gets
            ' characters 25-49 and the third stays empty.
            If Notes.Notes.Value.Length > 25 Then
                Txt_Notes1.Text = Notes.Notes.Value.Substring(0, 25)
                If Notes.Notes.Value.Length > 50 Then
                    Txt_Notes2.Text = Notes.Notes.Value.Substring(25, 25)
                    Txt_Notes3.Text = Notes.Notes.Value.Substring(50, Notes.Notes.Value.Length - 50)
                Else
                    Txt_Notes2.Text = Notes.Notes.Value.Substring(25, Notes.Notes.Value.Length - 25)
                    Txt_Notes3.Text = ""
                End If
            Else
                Txt_Notes1.Text = Notes.Notes.Value.Substring(0, Notes.Notes.Value.Length)
                Txt_Notes2.Text = ""
                Txt_Notes3.Text = ""
            End If
        Else
            ' An invalid record blanks every note box and the matching report fields, then
            ' repaints PictureBox1.
            Txt_Label.Text = ""
            ReportData.Notes.Label.Value = Txt_Label.Text

            Txt_Location.Text = ""
            ReportData.Notes.Location.Value = Txt_Location.Text

            Txt_OperName.Text = ""
            ReportData.Notes.Operator_Label.Value = Txt_OperName.Text

            Txt_Probe.Text = ""
            ReportData.Notes.Probe.Value = Txt_Probe.Text

            Txt_Notes1.Text = ""
            Txt_Notes2.Text = ""
            Txt_Notes3.Text = ""
            PictureBox1.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' Draws PictureBox1 at its current size into a new bitmap of the same dimensions, then puts
    ''' that bitmap on the clipboard in place of its previous contents.
    ''' </summary>
    Private Sub CtxMenu_ClipboardAlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtxMenu_ClipboardAlog.Click
        Dim wWidth As Integer = PictureBox1.Width
        Dim wHeight As Integer = PictureBox1.Height

        Dim screencapture As New Bitmap(wWidth, wHeight)

        Dim filename As String = Application.UserAppDataPath + "\ASCANIMAGE.bmp"
        PictureBox1.DrawToBitmap(screencapture, New Rectangle(0, 0, wWidth, wHeight))


        Clipboard.Clear()
        Clipboard.SetImage(screencapture)
        MsgBox("AScan Copied to Clipboard")

    End Sub

    ''' <summary>
    ''' Control.MousePosition is in screen coordinates, so once open, the menu is moved with its
    ''' top-left corner at the cursor.
    ''' </summary>
    Private Sub Ctx_Clipboard_Opened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctx_Clipboard.Opened
        Ctx_Clipboard.Left = Control.MousePosition.X
        Ctx_Clipboard.Top = Control.MousePosition.Y

    End Sub

    ''' <summary>
    ''' Refresh repaints the box at once, so its contents are redrawn at the new size.
    ''' </summary>
    Private Sub PictureBox1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Resize
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' A click does something only in dual mode. It records viewport 1 as selected, and in view
    ''' mode 1, if that viewport's data is valid, shows its settings and moves Lbl_ActiveText to the
    ''' box's top-left corner. Any other view mode value only changes SelectedViewPort.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If DuelModeActive Then
            SelectedViewPort = 1
            If DuelViewModeSelected = 1 Then
                ' VB member names ignore case, so isvalid here and IsValid below are the same
                ' member.
                If ViewPortData(SelectedViewPort).isvalid Then
                    Display_Cal(ViewPortData(SelectedViewPort))

                    Lbl_ActiveText.Top = PictureBox1.Top
                    Lbl_ActiveText.Left = PictureBox1.Left
                End If
            ElseIf DuelViewModeSelected = 2 Then
                ' In view mode 2 the clicked record is copied into slot 5 even when it is invalid.
                ' Only a valid copy is shown, and Pic_ViewPort5 is repainted after the copy so it
                ' draws the new slot 5 data.
                ViewPortData(5) = ViewPortData(SelectedViewPort)
                If ViewPortData(5).IsValid = True Then
                    Lbl_ActiveText.Top = PictureBox1.Top
                    Lbl_ActiveText.Left = PictureBox1.Left
                    Display_Cal(ViewPortData(5))
                    Pic_ViewPort5.Refresh()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the PictureBox1 handler, for viewport index 2 with Pic_ViewPort2 as the marker
    ''' position.
    ''' </summary>
    Private Sub Pic_ViewPort2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ViewPort2.Click
        If DuelModeActive Then
            SelectedViewPort = 2
            If DuelViewModeSelected = 1 Then
                If ViewPortData(SelectedViewPort).isvalid Then
                    Display_Cal(ViewPortData(SelectedViewPort))

                    Lbl_ActiveText.Top = Pic_ViewPort2.Top
                    Lbl_ActiveText.Left = Pic_ViewPort2.Left
                End If
            ElseIf DuelViewModeSelected = 2 Then
                ViewPortData(5) = ViewPortData(SelectedViewPort)
                If ViewPortData(5).IsValid = True Then
                    Lbl_ActiveText.Top = Pic_ViewPort2.Top
                    Lbl_ActiveText.Left = Pic_ViewPort2.Left
                    Display_Cal(ViewPortData(5))
                    Pic_ViewPort5.Refresh()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the PictureBox1 handler, for viewport index 3 with Pic_ViewPort3 as the marker
    ''' position.
    ''' </summary>
    Private Sub Pic_ViewPort3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ViewPort3.Click
        If DuelModeActive Then
            SelectedViewPort = 3
            If DuelViewModeSelected = 1 Then
                If ViewPortData(SelectedViewPort).isvalid Then
                    Display_Cal(ViewPortData(SelectedViewPort))

                    Lbl_ActiveText.Top = Pic_ViewPort3.Top
                    Lbl_ActiveText.Left = Pic_ViewPort3.Left
                End If
            ElseIf DuelViewModeSelected = 2 Then
                ViewPortData(5) = ViewPortData(SelectedViewPort)
                If ViewPortData(5).IsValid = True Then
                    Lbl_ActiveText.Top = Pic_ViewPort3.Top
                    Lbl_ActiveText.Left = Pic_ViewPort3.Left
                    Display_Cal(ViewPortData(5))
                    Pic_ViewPort5.Refresh()
                End If
            End If
        End If
    End Sub

End Class
