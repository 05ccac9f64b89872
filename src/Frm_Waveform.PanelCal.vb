' Fills the waveform form's calibration panel from one DFDType record and builds ReportData, a
' copy of that record. Display_PanelCal copies the record first, then writes each section's values
' into text boxes and labels. Coded settings go to IsTextNumeric together with a local list of
' choices, and many ReportData fields are then overwritten with a label's text. Each optional
' section tab (DAC, API, AWS, AVG, TCG, AGC, BEA) is shown only when its mode matches one specific
' code and is hidden otherwise. The gates tab is shown when any gate state is above zero. Very
' large readings are shown as dashes.
Partial Public Class Frm_Waveform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The record's values are read mostly as strings, with "N/A" marking a setting the record does
    ''' not carry. Controls that a branch skips keep whatever text an earlier call left in them.
    ''' </summary>
    Public Sub Display_PanelCal(ByVal DFD As DataStructures.DFDType)

        ' Local choice lists, one per coded setting, each passed with a raw value to
        ' IsTextNumeric. Their order and blank entries are kept as they stand, because the code
        ' value is matched against these positions. Meas_Update is shared by the Hud, TMin and AGC
        ' mode lookups, and AGC_List is shared by the TCG and BEA mode lookups.
        Dim AllRefTypes() As String = New String() {"Backwall", "Flat Bottom", "Side drilled hole"}
        Dim Trigger_Options() As String = New String() {"Trigger on curve", "", "", "", "", "", "Trigger on Gate"}
        Dim AllCalTypes() As String = New String() {"Off", "Set Probe", "Set Attenuation", "Set Reference", "Set Signal", "On"}
        Dim DAC_ScanList() As String = New String() {"Off", "-", "On"}
        Dim Meas_HUD2() As String = New String() {"Off", "Beampath distance", "Surface Distance", "Depth", "Height", "F-F"}
        Dim Meas_Mode() As String = New String() {"Monitor", "Depth", "E-E", "TRIG", "G1-G2", "F-F"}
        Dim Meas_Update() As String = New String() {"Off", "On", "On", "On", "On", "On", "On", "On", "On", "On", "On"}
        Dim Meas_Trig() As String = New String() {"Flat", "Concave", "Convex"}
        Dim Graticule() As String = New String() {"Off", "Full", "Sparse", "50%", "1/2 Skip", ""}
        Dim DAMPlist() As String = New String() {"50", "400"}
        Dim Volt_List() As String = New String() {"100V", "150V", "200V", "250V", "300V", "350V", "400V", "450"}      'Volts
        Dim Det_List() As String = New String() {"-Ve HW", "+Ve HW", "Full Rectification", "RF"}                            'Detector 
        Dim Freq_List() As String = New String() {"1MHz", "2.25MHz", "5MHz", "10MHz", "15MHz", "Wide"}
        Dim TypeList() As String = New String() {"Single", "Double"}     'Type
        Dim Units() As String = New String() {"Metric", "Imperial", "Microseconds"}
        Dim Click() As String = New String() {"Off", "Key Click", "Wheel Click", "Both"}
        Dim Smoothing() As String = New String() {"Off", "Smooth", "Fill"}
        Dim Alarm() As String = New String() {"On", "Off"}
        Dim Screen_Type() As String = New String() {"PAL", "NTSC"}
        Dim DAC_CurveList() As String = New String() {"DAC", "DAC & -6/-12dB", "DAC & -6/-14dB", "DAC & -2/-6/-10dB", "DAC & -2dB", "DAC & -6dB", "DAC & -10dB"}
        Dim DAC_TriggerList() As String = New String() {"DAC", "DAC -2dB", "DAC -6dB", "DAC -10dB", "DAC -12dB", "DAC -14dB", "Gate Trigger"}
        Dim AWS_ScanList() As String = New String() {"Off", "Set AWS reference level", "On"}
        Dim ApiScanList() As String = New String() {"OFF", "REF", "ON"}
        Dim Cal_On_Off() As String = New String() {"On", "Off"}
        Dim AGC_List() As String = New String() {"Off", "", "On"}

        ' The copy must come first. Every later ReportData assignment overwrites one field of this
        ' copy, so fields this method never touches keep the record's raw values.
        ReportData = Copy_DFDType_Structure(DFD)

        Txt_CP_Range.Text = DFD.CAL.Range.Value
        Txt_CP_Delay.Text = DFD.CAL.Delay.Value
        Txt_CP_Velocity.Text = DFD.CAL.Velocity.Value
        Txt_CP_Zero.Text = DFD.CAL.Zero.Value
        Txt_CP_Gain.Text = DFD.CAL.Gain.Value
        Txt_CP_RefGain.Text = DFD.CAL.RefGain.Value
        ' When no frequency string is present, the numeric Frequency field is shown instead. The
        ' report then takes Lbl_Freq's current text, which this method does not set.
        If DFD.AMP.FreqString.Value = "N/A" Then
            Txt_CP_Freq.Text = DFD.AMP.Frequency.Value
            ReportData.AMP.FreqString.Value = Lbl_Freq.Text
        Else
            Txt_CP_Freq.Text = DFD.AMP.FreqString.Value
        End If
        ' In both branches the report's Detector field is replaced by Lbl_Detect's text. Only the
        ' text box content differs: literal "N/A" in one case, the looked-up detector name in the
        ' other.
        If DFD.AMP.Detector.Value = "N/A" Then
            Txt_CP_Detect.Text = "N/A"
            ReportData.AMP.Detector.Value = Lbl_Detect.Text
        Else
            Txt_CP_Detect.Text = IsTextNumeric(Det_List, DFD.AMP.Detector.Value)
            ReportData.AMP.Detector.Value = Lbl_Detect.Text
        End If
        Txt_CP_Contour.Text = DFD.AMP.Contour.Value
        Txt_CP_Reject.Text = DFD.AMP.Reject.Value
        ' The report's TX mode takes the text of Lbl_Type, not of the text box filled here.
        Txt_CP_Type.Text = IsTextNumeric(TypeList, DFD.TX.mode.Value)
        ReportData.TX.mode.Value = Lbl_Type.Text
        Txt_CP_TXWidth.Text = DFD.TX.Width.Value
        ' A present Damping value takes over the edge row. The row caption comes from Damping's
        ' Tag, and the value is looked up in DAMPlist. Otherwise the raw Edge value and its Tag
        ' are shown, and the report's Edge data is left as copied.
        If DFD.TX.Damping.Value <> "N/A" Then
            Lbl_CP_Edge.Text = DFD.TX.Damping.Tag
            Txt_CP_Edge.Text = IsTextNumeric(DAMPlist, DFD.TX.Damping.Value)
            ReportData.TX.Damping.Value = Lbl_Edge.Text
        Else
            Lbl_CP_Edge.Text = DFD.TX.Edge.Tag
            Txt_CP_Edge.Text = DFD.TX.Edge.Value
        End If
        Txt_CP_PRF.Text = DFD.TX.PRFMax.Value
        ' Unlike the exact "N/A" tests elsewhere, InStr treats any volts string that contains
        ' "N/A" anywhere as absent, because a nonzero position converts to True.
        If InStr(DFD.TX.Volts.Value, "N/A") Then
            Txt_CP_Volts.Text = "N/A"
            ReportData.TX.Volts.Value = Lbl_Volts.Text
        Else
            Txt_CP_Volts.Text = IsTextNumeric(Volt_List, DFD.TX.Volts.Value)
            ReportData.TX.Volts.Value = Lbl_Volts.Text
        End If
        Txt_CP_Mode.Text = IsTextNumeric(Meas_Mode, DFD.MEAS.mode.Value)
        ReportData.MEAS.mode.Value = Lbl_MeasMode.Text
        Txt_CP_Trig.Text = IsTextNumeric(Meas_Trig, DFD.MEAS.Trigger.Value)
        ReportData.MEAS.Trigger.Value = Lbl_Trig_mode.Text
        ' An "N/A" Hud leaves Txt_CP_HUD untouched by this block.
        If DFD.MEAS.Hud.Value <> "N/A" Then
            Txt_CP_HUD.Text = IsTextNumeric(Meas_Update, DFD.MEAS.Hud.Value)
            ReportData.MEAS.Hud.Value = Lbl_Hud.Text
        End If
        ' This runs after the Hud block, so a usable Hud2 replaces the Hud text and is read
        ' through the Meas_HUD2 list instead of Meas_Update. An empty or "N/A" Hud2 leaves the Hud
        ' result in place.
        If DFD.MEAS.Hud2.Value <> "N/A" And DFD.MEAS.Hud2.Value <> vbNullString Then
            Txt_CP_HUD.Text = IsTextNumeric(Meas_HUD2, DFD.MEAS.Hud2.Value)
            ReportData.MEAS.Hud.Value = Lbl_Hud.Text
        End If
        ' TMin shares the Meas_Update list with Hud, so the same code gives the same word for
        ' both.
        Txt_CP_Tmin.Text = IsTextNumeric(Meas_Update, DFD.MEAS.TMin.Value)
        ReportData.MEAS.TMin.Value = Lbl_TMin.Text
        Txt_CP_Distance.Text = DFD.MEAS.Distance.Value
        ' An empty height skips both branches, so the height box keeps its earlier text. Val reads
        ' leading digits: "2500" gives 2500, which shows "--" and also replaces the report's
        ' height. "1999.5" is shown as is.
        If DFD.MEAS.height.Value <> "" Then
            If Val(DFD.MEAS.height.Value) >= 2000 Then
                Txt_CP_Height.Text = "--"
                ReportData.MEAS.height.Value = Lbl_Height.Text
            Else
                Txt_CP_Height.Text = DFD.MEAS.height.Value
            End If
        End If
        Txt_CP_Blank.Text = DFD.MEAS.Blanking.Value
        Txt_CP_Angle.Text = DFD.MEAS.Angle.Value
        Txt_CP_Thick.Text = DFD.MEAS.Thick.Value
        Txt_CP_Xoff.Text = DFD.MEAS.Offset.Value

        Txt_CP_PRF.Text = DFD.TX.PRFMax.Value

        ' "N/A" gate states are replaced with 0 before any test. Val("N/A") would also give 0, but
        ' the replacement matters for the IFT label below, which shows the raw state when the gate
        ' is off.
        If DFD.GATE(0).State.Value = "N/A" Then
            DFD.GATE(0).State.Value = 0
        End If
        If DFD.GATE(1).State.Value = "N/A" Then
            DFD.GATE(1).State.Value = 0
        End If
        If DFD.GATE(2).State.Value = "N/A" Then
            DFD.GATE(2).State.Value = 0
        End If
        ' The gates tab is shown when any of the three states is positive. For example, states
        ' "0", "2" and "N/A" give a visible tab with only the Gate 2 group shown.
        If Val(DFD.GATE(0).State.Value) > 0 Or Val(DFD.GATE(1).State.Value) > 0 Or Val(DFD.GATE(2).State.Value) > 0 Then
            TAB_GATES.Visible = True
        Else
            TAB_GATES.Visible = False
        End If
        ' For each gate, the On branch fills start, width and level. The Off branch blanks them,
        ' so stale values from an earlier record are cleared. The state word is copied into the
        ' report in both cases.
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
            ' Unlike gates 1 and 2, which show "Off", the IFT gate's state label shows the stored
            ' state value. After the replacement above, an "N/A" state therefore displays as 0.
            Lbl_IFT_State.Text = DFD.GATE(2).State.Value
            ReportData.GATE(2).State.Value = Lbl_IFT_State.Text
            Lbl_IFT_Start.Text = ""
            Lbl_IFT_Stop.Text = ""
            Lbl_IFT_Level.Text = ""
        End If
        ' The DAC tab appears only for a mode of exactly "2". Any other text, including "N/A" or
        ' "1", hides the tab and leaves its labels and report fields as they were.
        If DFD.DAC.mode.Value = "2" Then
            TAB_DAC.Visible = True
            Lbl_DAC_Mode.Text = IsTextNumeric(DAC_ScanList, DFD.DAC.mode.Value)
            ReportData.DAC.mode.Value = Lbl_DAC_Mode.Text
            Lbl_DAC_CurveSelect.Text = IsTextNumeric(DAC_CurveList, DFD.DAC.CurveSelect.Value)
            ReportData.DAC.CurveSelect.Value = Lbl_DAC_CurveSelect.Text
            Lbl_DAC_Trigger.Text = IsTextNumeric(DAC_TriggerList, DFD.DAC.Trigger.Value)
            ReportData.DAC.Trigger.Value = Lbl_DAC_Trigger.Text
            Lbl_DAC_Delay.Text = DFD.DAC.Delay.Value
            Lbl_DAC_Range.Text = DFD.DAC.Range.Value
            Lbl_DAC_RefGain.Text = DFD.DAC.RefGain.Value
            ' An empty DAC reference gain is shown as "N/A" and written to the report that way. A
            ' non-empty value is left as copied.
            If Lbl_DAC_RefGain.Text = "" Then
                Lbl_DAC_RefGain.Text = "N/A"
                ReportData.DAC.RefGain.Value = Lbl_DAC_RefGain.Text
            End If
        Else
            TAB_DAC.Visible = False
        End If
        If DFD.API.State.Value = "2" Then
            TAB_API.Visible = True
            LBL_API_MODE.Text = IsTextNumeric(ApiScanList, DFD.API.State.Value)
            ReportData.API.State.Value = LBL_API_MODE.Text
            ' A depth indication above 9999 is shown as "--" and stored in the report that way.
            ' Values up to 9999 are shown unchanged.
            If DFD.API.DepthIndication.Value > 9999 Then
                Lbl_API_DepthI.Text = "--"
                ReportData.API.DepthIndication.Value = Lbl_API_DepthI.Text
            Else
                Lbl_API_DepthI.Text = DFD.API.DepthIndication.Value
            End If
            LBL_API_KFactor.Text = DFD.API.KFactor.Value
            Lbl_API_DepthR.Text = DFD.API.DepthReference.Value
        Else
            TAB_API.Visible = False
        End If
        If DFD.AWS.mode.Value = "2" Then
            TAB_AWS.Visible = True
            'Format Up AWS Screen
            Lbl_AWS_Mode.Text = IsTextNumeric(AWS_ScanList, DFD.AWS.mode.Value)
            ReportData.AWS.mode.Value = Lbl_AWS_Mode.Text
            Lbl_AWS_Ref.Text = DFD.AWS.Reference.Value
            ' Val gives 0 for non-numeric text, so only numbers above 99999 become "----". For
            ' example, "123456" becomes "----", while "N/A" is displayed as is.
            If Val(DFD.AWS.IndLevel.Value) > 99999 Then
                Lbl_IndLevel.Text = "----"
                ReportData.AWS.IndLevel.Value = Lbl_IndLevel.Text
            Else
                Lbl_IndLevel.Text = DFD.AWS.IndLevel.Value
            End If
            If Val(DFD.AWS.AttFactor.Value) > 99999 Then
                Lbl_AWS_AttenFactor.Text = "----"
                ReportData.AWS.AttFactor.Value = Lbl_AWS_AttenFactor.Text
            Else
                Lbl_AWS_AttenFactor.Text = DFD.AWS.AttFactor.Value
            End If
            If Val(DFD.AWS.IndRating.Value) > 99999 Then
                Lbl_IndRatng.Text = "----"
                ReportData.AWS.IndRating.Value = Lbl_IndRatng.Text
            Else
                Lbl_IndRatng.Text = DFD.AWS.IndRating.Value
            End If
        Else
            TAB_AWS.Visible = False
        End If

        ' The AVG tab is gated on mode "5", not "2", and its mode word comes from AllCalTypes.
        If DFD.AVG.mode.Value = "5" Then
            TAB_AVG.Visible = True
            Lbl_AVGMode.Text = IsTextNumeric(AllCalTypes, DFD.AVG.mode.Value)
            ReportData.AVG.mode.Value = Lbl_AVGMode.Text
            Lbl_AVGERS.Text = DFD.AVG.ERS.Value
            ' Hole type 0 has no finite reference size and shows "INF". The reference type lookup
            ' is the same in both branches. The report's HoleRef takes the displayed size, so it
            ' becomes "INF" for type 0.
            If DFD.AVG.HoleType.Value = 0 Then
                Lbl_AVGRefSize.Text = "INF"
                Lbl_AVGRefType.Text = IsTextNumeric(AllRefTypes, DFD.AVG.HoleType.Value)
            Else
                Lbl_AVGRefSize.Text = DFD.AVG.HoleRef.Value
                Lbl_AVGRefType.Text = IsTextNumeric(AllRefTypes, DFD.AVG.HoleType.Value)
            End If
            ReportData.AVG.HoleRef.Value = Lbl_AVGRefSize.Text
            Lbl_AVGRefPoint.Text = DFD.AVG.RefDis.Value
            Lbl_AVGFrequency.Text = DFD.AVG.ProbeFreq.Value
            Lbl_AVGMattDB.Text = DFD.AVG.MatdB.Value
            Lbl_AVGTBVel.Text = DFD.AVG.testVelocity.Value
            Lbl_AVGTLoss.Text = DFD.AVG.TLoss.Value
            Lbl_AVGTrigger.Text = IsTextNumeric(Trigger_Options, DFD.AVG.Trigger.Value)
            ReportData.AVG.Trigger.Value = Lbl_AVGTrigger.Text
        Else
            TAB_AVG.Visible = False
        End If
        If DFD.TCG.mode.Value = "2" Then
            TAB_TCG.Visible = True
            Lbl_TCG_Mode.Text = IsTextNumeric(AGC_List, DFD.TCG.mode.Value)
            ReportData.TCG.mode.Value = Lbl_TCG_Mode.Text
            Lbl_TCG_CurveSelect.Text = IsTextNumeric(Cal_On_Off, DFD.TCG.CurveSelect.Value)
            ReportData.TCG.CurveSelect.Value = Lbl_TCG_CurveSelect.Text
            Lbl_TCGDelay.Text = DFD.TCG.Delay.Value
            Lbl_TCGRange.Text = DFD.TCG.Range.Value
            Lbl_TCGRefGain.Text = DFD.TCG.TCGRefGain.Value
        Else
            TAB_TCG.Visible = False
        End If

        ' AGC is enabled by mode "1", unlike the "2" used by DAC, API, AWS, TCG and BEA. The
        ' height gets a percent sign in both the label and the report, so "80" becomes "80%".
        If DFD.AGC.mode.Value = "1" Then
            TAB_AGC.Visible = True
            Lbl_AGC_Mode.Text = IsTextNumeric(Meas_Update, DFD.AGC.mode.Value)
            ReportData.AGC.mode.Value = Lbl_AGC_Mode.Text
            Lbl_AGC_Height.Text = DFD.AGC.height.Value & "%"
            ReportData.AGC.height.Value = Lbl_AGC_Height.Text
        Else
            TAB_AGC.Visible = False
        End If
        If DFD.BEA.mode.Value = "2" Then
            TAB_BEA.Visible = True
            Lbl_BEAMode.Text = IsTextNumeric(AGC_List, DFD.BEA.mode.Value)
            ReportData.BEA.mode.Value = Lbl_BEAMode.Text
            Lbl_BEAStartPos.Text = DFD.BEA.StartPos.Value
            Lbl_BEAAttenuation.Text = DFD.BEA.Attenuation.Value
        Else
            TAB_BEA.Visible = False
        End If
        ' The utility and video settings are always shown, with no visibility gating. Each
        ' looked-up word also replaces the coded value in the report.
        Lbl_Utils_Units.Text = IsTextNumeric(Units, DFD.UTILS.Units.Value)
        ReportData.UTILS.Units.Value = Lbl_Utils_Units.Text
        Lbl_Utils_Click.Text = IsTextNumeric(Click, DFD.UTILS.Click.Value)
        ReportData.UTILS.Click.Value = Lbl_Utils_Click.Text
        Lbl_Utils_Smooth.Text = IsTextNumeric(Smoothing, DFD.UTILS.Smooth.Value)
        ReportData.UTILS.Smooth.Value = Lbl_Utils_Smooth.Text
        Lbl_Units_Alarm.Text = IsTextNumeric(Alarm, DFD.UTILS.Alarm.Value)
        ReportData.UTILS.Alarm.Value = Lbl_Units_Alarm.Text
        Lbl_Screen_Type.Text = IsTextNumeric(Screen_Type, DFD.VIDEO.mode.Value)
        ReportData.VIDEO.mode.Value = Lbl_Screen_Type.Text
        Lbl_Brightness.Text = DFD.VIDEO.Brightness.Value

        Lbl_Graticle.Text = IsTextNumeric(Graticule, DFD.VIDEO.Graticule.Value)
        ReportData.VIDEO.Graticule.Value = Lbl_Graticle.Text

        ' A value that is empty or not a number leaves all three colour labels unchanged.
        If DigitQ(DFD.VIDEO.Colour.Value) = True Then
            Lbl_Text_Colour.Text = DFD_Screen_Colour(CInt(DFD.VIDEO.Colour.Value), 0)
            ReportData.VIDEO.Colour.Value = Lbl_Text_Colour.Text
            Lbl_Trace_Colour.Text = DFD_Screen_Colour(CInt(DFD.VIDEO.Colour.Value), 1)
            Lbl_Background_Colour.Text = DFD_Screen_Colour(CInt(DFD.VIDEO.Colour.Value), 2)
        End If
    End Sub

End Class
