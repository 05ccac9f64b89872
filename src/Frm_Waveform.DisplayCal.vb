' Fills the calibration tabs of the waveform form from one DFDType record, and builds ReportData,
' a copy of that record in which coded settings are replaced by readable text. Display_Cal
' refreshes the tab labels, calls gauto, copies the record and calls DisplayData, then works
' through each settings group in turn. Numeric codes are turned into words by passing local lookup
' arrays to IsTextNumeric, and each decoded word goes both to a label and back into ReportData.
' Optional groups (gates, DAC, API, AWS, AVG, TCG, AGC, BEA) each have a tab that a state code
' shows or hides. Values that read "N/A" or go past fixed limits are shown as placeholders.
Partial Public Class Frm_Waveform
    Inherits System.Windows.Forms.Form


#Region "ScreenCal"
    'Description: This Display Calibration Settings  
    'Detail: Setup Details
    'Date: 29-8-12
    Public Sub Display_Cal(ByVal DFD As DataStructures.DFDType)
        ' Each array is a lookup table in which an entry's position is the instrument's code for
        ' it. Repeated or empty entries keep later codes in place: AVG_Trigger leaves 1 to 5 blank
        ' so that code 6 lands on "Trigger on Gate", and HUD gives "On" for every code from 1 to
        ' 10.
        Dim FREQ() As String = {"1MHz", "2.25MHz", "5MHz", "10MHz", "15MHz", "Wide"}
        Dim DetectorString() As String = {"-Ve HW", "+Ve HW", "Full Rectification", "RF"}
        Dim VOLTS() As String = {"100V", "150V", "200V", "250V", "300V", "350V", "400V", "450"}
        Dim MEASMODE() As String = {"Monitor", "Depth", "E-E", "TRIG", "G1-G2", "F-F", "Rubbish"}
        Dim SFMODE() As String = {"Flat", "Concave", "Convex"}
        Dim HUD() As String = {"Off", "On", "On", "On", "On", "On", "On", "On", "On", "On", "On"}
        Dim HUD2() As String = {"Off", "Beampath distance", "Surface Distance", "Depth", "Height", "F-F"}
        Dim DACMODE() As String = {"Off", "-", "On"}
        Dim DAC_Curve() As String = {"DAC", "DAC & -6/-12dB", "DAC & -6/-14dB", "DAC & -2/-6/-10dB", "DAC & -2dB", "DAC & -6dB", "DAC & -10dB"}
        Dim DAC_Trigger() As String = {"DAC", "DAC -2dB", "DAC -6dB", "DAC -10dB", "DAC -12dB", "DAC -14dB", "Gate Trigger"}
        Dim AWSMODE() As String = {"Off", "Set AWS reference level", "On"}
        Dim UNITS() As String = {"Metric", "Imperial", "Microseconds"}
        Dim CLICK() As String = {"Off", "Key Click", "Wheel Click", "Both"}
        Dim SMOOTH() As String = {"Off", "Smooth", "Fill"}
        Dim ALARM() As String = {"On", "Off"}
        Dim TV() As String = {"PAL", "NTSC"}
        Dim GRA() As String = {"Off", "Full", "Sparse", "50%", "1/2 Skip", ""}
        Dim DAMPING() As String = {"50", "400"}
        Dim APISTATE() As String = {"OFF", "REF", "ON"}
        Dim TCGCURVE() As String = {"On", "Off"}
        Dim REF() As String = {"Backwall", "Flat Bottom", "Side drilled hole"}
        Dim AVG_Trigger() As String = {"Trigger on curve", "", "", "", "", "", "Trigger on Gate"}
        Dim AVG_MODE() As String = {"Off", "Set Probe", "Set Attenuation", "Set Reference", "Set Signal", "On"}
        Dim BEAM() As String = {"Off", "", "On"}

        ' The order matters. ReportData is copied from DFD before any decoding, so the lines below
        ' overwrite the copy's raw codes with the text shown on screen. Any field they do not
        ' touch keeps its raw copied value in the report.
        Refresh_CalTab_Labels(DFD)

        gauto(DFD)

        ReportData = Copy_DFDType_Structure(DFD)

        DisplayData(DFD)

        ' Calibration values are shown as they stand, and ReportData keeps the same raw text for
        ' them.
        Lbl_Range.Text = DFD.CAL.Range.Value
        Lbl_Delay.Text = DFD.CAL.Delay.Value
        Lbl_Velocity.Text = DFD.CAL.Velocity.Value
        Lbl_Zero.Text = DFD.CAL.Zero.Value
        Lbl_Gain.Text = DFD.CAL.Gain.Value
        Lbl_RefGain.Text = DFD.CAL.RefGain.Value

        ' When there is no frequency string, the numeric Frequency is shown instead and also
        ' written into the report's FreqString, so the report still has a frequency.
        If DFD.AMP.FreqString.Value = "N/A" Then
            Lbl_Freq.Text = DFD.AMP.Frequency.Value
            ReportData.AMP.FreqString.Value = Lbl_Freq.Text
        Else
            Lbl_Freq.Text = DFD.AMP.FreqString.Value
        End If

        If DFD.AMP.Detector.Value = "N/A" Then
            Lbl_Detect.Text = "N/A"
            ReportData.AMP.Detector.Value = Lbl_Detect.Text
        Else
            ' The detector code is converted to an index into DetectorString, so "2" reads "Full
            ' Rectification" in both the label and the report.
            Lbl_Detect.Text = DetectorString(DFD.AMP.Detector.Value)
            ReportData.AMP.Detector.Value = Lbl_Detect.Text
        End If

        Lbl_Contour.Text = DFD.AMP.Contour.Value
        Lbl_Reject.Text = DFD.AMP.Reject.Value
        Dim TXMODE() As String = {"Single", "Double"}
        ' TX mode is decoded with the two-entry TXMODE table, and the report stores the decoded
        ' word.
        Lbl_Type.Text = IsTextNumeric(TXMODE, DFD.TX.mode.Value)
        ReportData.TX.mode.Value = Lbl_Type.Text
        Lbl_TxWidth.Text = DFD.TX.Width.Value
        ' If Damping is present, its tag names the row and its value is decoded through DAMPING.
        ' Otherwise the Edge tag and raw Edge value are shown, and the report keeps the copied
        ' Edge value.
        If DFD.TX.Damping.Value <> "N/A" Then
            Lbl_Edge_Name.Text = DFD.TX.Damping.Tag
            Lbl_Edge.Text = IsTextNumeric(DAMPING, DFD.TX.Damping.Value)
            ReportData.TX.Damping.Value = Lbl_Edge.Text
        Else
            Lbl_Edge_Name.Text = DFD.TX.Edge.Tag
            Lbl_Edge.Text = DFD.TX.Edge.Value
        End If
        Lbl_TXPRFMax.Text = DFD.TX.PRFMax.Value
        ' InStr matches "N/A" anywhere in the volts text, not only as the whole value as the other
        ' checks here do.
        If InStr(DFD.TX.Volts.Value, "N/A") <> 0 Then
            Lbl_Volts.Text = "N/A"
            ReportData.TX.Volts.Value = Lbl_Volts.Text
        Else
            Lbl_Volts.Text = IsTextNumeric(VOLTS, DFD.TX.Volts.Value)
            ReportData.TX.Volts.Value = Lbl_Volts.Text
        End If
        ' A gate state of "N/A" becomes 0 on DFD, so the tests below treat the gate as off.
        If DFD.GATE(0).State.Value = "N/A" Then DFD.GATE(0).State.Value = 0
        If DFD.GATE(1).State.Value = "N/A" Then DFD.GATE(1).State.Value = 0
        If DFD.GATE(2).State.Value = "N/A" Then DFD.GATE(2).State.Value = 0

        ' The Gates tab is shown when at least one of the three gates has a state above zero.
        If Val(DFD.GATE(0).State.Value) > 0 Or Val(DFD.GATE(1).State.Value) > 0 Or Val(DFD.GATE(2).State.Value) > 0 Then
            TAB_GATES.Visible = True
        Else
            TAB_GATES.Visible = False
        End If

        ' Any state above 0 counts as on. The Stop label shows the gate's Width value, not an end
        ' position. An off gate hides its group box and blanks its labels.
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
        ' Measurement mode and surface mode are decoded. Note that the surface-mode text is stored
        ' in the report's Trigger field.
        Lbl_MeasMode.Text = IsTextNumeric(MEASMODE, DFD.MEAS.mode.Value)
        ReportData.MEAS.mode.Value = Lbl_MeasMode.Text
        Lbl_Trig_mode.Text = IsTextNumeric(SFMODE, DFD.MEAS.CSurfaceMode.Value)                 ''Change contour for CReceived waveform from RF file
        ReportData.MEAS.Trigger.Value = Lbl_Trig_mode.Text
        ' Hud2 runs after Hud and writes to the same label and report field. When a usable Hud2
        ' exists, its text replaces the Hud text.
        If DFD.MEAS.Hud.Value <> "N/A" Then
            Lbl_Hud.Text = IsTextNumeric(HUD, DFD.MEAS.Hud.Value)
            ReportData.MEAS.Hud.Value = Lbl_Hud.Text
        End If
        ' In VB a string equals Nothing when it is empty, so an empty Hud2 is skipped as well.
        If DFD.MEAS.Hud2.Value <> "N/A" And Not (DFD.MEAS.Hud2.Value = Nothing) Then
            Lbl_Hud.Text = IsTextNumeric(HUD2, DFD.MEAS.Hud2.Value)
            ReportData.MEAS.Hud.Value = Lbl_Hud.Text
        End If
        ' TMin is decoded with the HUD table, where code 0 is "Off" and codes 1 to 10 are "On".
        Lbl_TMin.Text = IsTextNumeric(HUD, DFD.MEAS.TMin.Value)
        ReportData.MEAS.TMin.Value = Lbl_TMin.Text

        Lbl_Distance.Text = DFD.MEAS.Distance.Value
        ' An empty height leaves the label as it was. A value of 2000 or more, such as "2500",
        ' shows "--" in both label and report, while "150" is shown unchanged.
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

        ' The DAC tab shows only when the mode is exactly "2", which DACMODE reads as "On". Any
        ' other value, including "N/A", hides the tab and leaves the report's DAC fields as
        ' copied.
        If DFD.DAC.mode.Value = "2" Then 'Stretch for Special DAC Enable

            TAB_DAC.Visible = True
            ' DAC mode, curve and trigger codes are decoded into the label and the report. Delay
            ' and range stay raw.
            Lbl_DAC_Mode.Text = IsTextNumeric(DACMODE, DFD.DAC.mode.Value)
            ReportData.DAC.mode.Value = Lbl_DAC_Mode.Text
            Lbl_DAC_CurveSelect.Text = IsTextNumeric(DAC_Curve, DFD.DAC.CurveSelect.Value)
            ReportData.DAC.CurveSelect.Value = Lbl_DAC_CurveSelect.Text
            Lbl_DAC_Trigger.Text = IsTextNumeric(DAC_Trigger, DFD.DAC.Trigger.Value)
            ReportData.DAC.Trigger.Value = Lbl_DAC_Trigger.Text
            Lbl_DAC_Delay.Text = DFD.DAC.Delay.Value
            Lbl_DAC_Range.Text = DFD.DAC.Range.Value

            Lbl_DAC_RefGain.Text = DFD.DAC.RefGain.Value

            ' An empty reference gain is shown and reported as "N/A".
            If Lbl_DAC_RefGain.Text = "" Then
                Lbl_DAC_RefGain.Text = "N/A"
                ReportData.DAC.RefGain.Value = Lbl_DAC_RefGain.Text
            End If
        Else
            TAB_DAC.Visible = False
        End If

        ' The API tab shows only when the state is exactly "2", which APISTATE reads as "ON".
        If DFD.API.State.Value = "2" Then 'Stretch for Special API Enable
            TAB_API.Visible = True
            LBL_API_MODE.Text = IsTextNumeric(APISTATE, DFD.API.State.Value)
            ReportData.API.State.Value = LBL_API_MODE.Text
            ' A depth indication above 9999, such as 10000, is shown and reported as "--". Smaller
            ' values are shown raw.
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

        ' The AWS tab shows only for mode "2", which AWSMODE reads as "On".
        If DFD.AWS.mode.Value = "2" Then 'Stretch for Special AWS Enable

            TAB_AWS.Visible = True
            Lbl_AWS_Mode.Text = IsTextNumeric(AWSMODE, DFD.AWS.mode.Value)
            ReportData.AWS.mode.Value = Lbl_AWS_Mode.Text
            Lbl_AWS_Ref.Text = DFD.AWS.Reference.Value

            ' Each AWS reading is parsed with Val. A reading above 99999, such as "123456", is
            ' replaced by "----" in both label and report. The same rule applies to the
            ' attenuation factor and the rating.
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

        ' The AVG tab shows only for mode "5", the last AVG_MODE entry, which reads "On".
        If DFD.AVG.mode.Value = "5" Then 'Stretch for Special AVG Enable

            TAB_AVG.Visible = True
            Lbl_AVGMode.Text = IsTextNumeric(AVG_MODE, DFD.AVG.mode.Value)
            ReportData.AVG.mode.Value = Lbl_AVGMode.Text
            Lbl_AVGERS.Text = DFD.AVG.ERS.Value
            ' Hole type 0 is the first REF entry, "Backwall", which has no hole size, so the size
            ' reads "INF". In both branches the reference type is decoded the same way, and the
            ' size label then goes into the report's HoleRef.
            If DFD.AVG.HoleType.Value = 0 Then
                Lbl_AVGRefSize.Text = "INF"
                Lbl_AVGRefType.Text = IsTextNumeric(REF, DFD.AVG.HoleType.Value)
            Else
                Lbl_AVGRefSize.Text = DFD.AVG.HoleRef.Value
                Lbl_AVGRefType.Text = IsTextNumeric(REF, DFD.AVG.HoleType.Value)
            End If
            ReportData.AVG.HoleRef.Value = Lbl_AVGRefSize.Text
            Lbl_AVGRefPoint.Text = DFD.AVG.RefDis.Value
            Lbl_AVGFrequency.Text = DFD.AVG.ProbeFreq.Value
            Lbl_AVGMattDB.Text = DFD.AVG.MatdB.Value
            Lbl_AVGTBVel.Text = DFD.AVG.testVelocity.Value
            Lbl_AVGTLoss.Text = DFD.AVG.TLoss.Value
            ' The AVG trigger code is decoded through AVG_Trigger, so only codes 0 and 6 give
            ' text.
            Lbl_AVGTrigger.Text = IsTextNumeric(AVG_Trigger, DFD.AVG.Trigger.Value)
            ReportData.AVG.Trigger.Value = Lbl_AVGTrigger.Text
        Else
            TAB_AVG.Visible = False
        End If

        ' The TCG tab shows only for mode "2", decoded through the BEAM table, where 2 reads "On".
        ' The curve selection uses TCGCURVE, where 0 is "On" and 1 is "Off".
        If DFD.TCG.mode.Value = "2" Then 'Stretch for Special TCG Enable
            TAB_TCG.Visible = True

            Lbl_TCG_Mode.Text = IsTextNumeric(BEAM, DFD.TCG.mode.Value)
            ReportData.TCG.mode.Value = Lbl_TCG_Mode.Text
            Lbl_TCG_CurveSelect.Text = IsTextNumeric(TCGCURVE, DFD.TCG.CurveSelect.Value)
            ReportData.TCG.CurveSelect.Value = Lbl_TCG_CurveSelect.Text

            Lbl_TCGDelay.Text = DFD.TCG.Delay.Value

            Lbl_TCGRange.Text = DFD.TCG.Range.Value

            Lbl_TCGRefGain.Text = DFD.TCG.TCGRefGain.Value
        Else
            TAB_TCG.Visible = False
        End If

        ' AGC uses code "1" for enabled, decoded through HUD as "On". The height gains a percent
        ' sign, so "80" becomes "80%" in both label and report.
        If DFD.AGC.mode.Value = "1" Then
            TAB_AGC.Visible = True
            Lbl_AGC_Mode.Text = IsTextNumeric(HUD, DFD.AGC.mode.Value)
            ReportData.AGC.mode.Value = Lbl_AGC_Mode.Text
            Lbl_AGC_Height.Text = DFD.AGC.height.Value & "%"
            ReportData.AGC.height.Value = Lbl_AGC_Height.Text
        Else
            TAB_AGC.Visible = False
        End If

        ' The BEA tab shows only for mode "2", which BEAM reads as "On". Start position and
        ' attenuation are shown raw.
        If DFD.BEA.mode.Value = "2" Then 'Stretch for Special BEA Enable
            TAB_BEA.Visible = True
            Lbl_BEAMode.Text = IsTextNumeric(BEAM, DFD.BEA.mode.Value)
            ReportData.BEA.mode.Value = Lbl_BEAMode.Text
            Lbl_BEAStartPos.Text = DFD.BEA.StartPos.Value
            Lbl_BEAAttenuation.Text = DFD.BEA.Attenuation.Value
        Else
            TAB_BEA.Visible = False
        End If

        ' Utility settings have no "N/A" check and no tab switch. All four are decoded every time
        ' and written to the report.
        Lbl_Utils_Units.Text = IsTextNumeric(UNITS, DFD.UTILS.Units.Value)
        ReportData.UTILS.Units.Value = Lbl_Utils_Units.Text
        Lbl_Utils_Click.Text = IsTextNumeric(CLICK, DFD.UTILS.Click.Value)
        ReportData.UTILS.Click.Value = Lbl_Utils_Click.Text
        Lbl_Utils_Smooth.Text = IsTextNumeric(SMOOTH, DFD.UTILS.Smooth.Value)
        ReportData.UTILS.Smooth.Value = Lbl_Utils_Smooth.Text
        Lbl_Units_Alarm.Text = IsTextNumeric(ALARM, DFD.UTILS.Alarm.Value)
        ReportData.UTILS.Alarm.Value = Lbl_Units_Alarm.Text

        ' The video standard is decoded through TV, where 0 is "PAL" and 1 is "NTSC". Brightness
        ' is then shown raw and the graticule style decoded through GRA.
        Lbl_Screen_Type.Text = IsTextNumeric(TV, DFD.VIDEO.mode.Value)
        ReportData.VIDEO.mode.Value = Lbl_Screen_Type.Text

        Lbl_Brightness.Text = DFD.VIDEO.Brightness.Value

        Lbl_Graticle.Text = IsTextNumeric(GRA, DFD.VIDEO.Graticule.Value)
        ReportData.VIDEO.Graticule.Value = Lbl_Graticle.Text

        ' Colours are looked up only when the value is a number. The code picks the row of
        ' DFD_Screen_Colour, and columns 0, 1 and 2 give text, trace and background. Otherwise (an
        ' empty value too) the three labels keep their previous text.
        If DigitQ(DFD.VIDEO.Colour.Value) Then
            Lbl_Text_Colour.Text = DFD_Screen_Colour(DFD.VIDEO.Colour.Value, 0)
            ' The report stores only the text colour name. Trace and background are shown on
            ' screen but not written to ReportData.
            ReportData.VIDEO.Colour.Value = Lbl_Text_Colour.Text
            Lbl_Trace_Colour.Text = DFD_Screen_Colour(DFD.VIDEO.Colour.Value, 1)
            Lbl_Background_Colour.Text = DFD_Screen_Colour(DFD.VIDEO.Colour.Value, 2)
        End If

    End Sub

#End Region

End Class
