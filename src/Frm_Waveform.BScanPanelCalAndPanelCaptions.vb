' Fills the calibration panel of the waveform form from a stored B-scan record and builds the
' form-level ReportData used alongside it. Display_PanelCal resets ReportData and the panel, then
' copies each settings group (CAL, AMP, TX, MEAS, UTILS, VIDEO) into ReportData. It writes the
' panel text boxes, turning raw setting codes into text through the lookup tables and
' IsTextNumeric. The two Refresh_Panel_CalTab_Labels overloads set the panel captions from the Tag
' of each field, one for a DFDType record and one for a T_BScanStore record.
Partial Public Class Frm_Waveform
    Inherits System.Windows.Forms.Form

#Region "People Safety Panel additional routines"

    ''' <summary>
    ''' The DFD record is only read; every change is made to the shared ReportData and to the panel
    ''' controls, and notes are passed on to DisplayNotes at the end.
    ''' </summary>
    Public Sub Display_PanelCal(ByVal DFD As DataStructures.T_BScanStore)
        'This form will be supplied with (or have in its 'SHARED' area accessable to all sections)
        'The DFD Structure, and a request to display the panel info.  

        Dim tmp_Freq() As String = New String() {"1MHz", "2.25MHz", "5MHz", "10MHz", "15MHz", "Wide"}
        ' Each table below is handed to IsTextNumeric together with the raw value of one setting,
        ' and the result becomes the text shown on the panel or stored in ReportData.
        Dim tmp_Det() As String = New String() {"-Ve HW", "+Ve HW", "Full Rectification", "RF"}
        Dim tmp_TXVoltage() As String = New String() {"100V", "150V", "200V", "250V", "300V", "350V", "400V", "450"}
        Dim tmp_MeasMode() As String = New String() {"Monitor", "Depth", "E-E", "TRIG", "G1-G2", "F-F"}
        Dim tmp_Contour() As String = New String() {"Flat", "Concave", "Convex"}
        Dim tmp_HUD() As String = New String() {"Off", "On", "On", "On", "On", "On", "On", "On", "On", "On", "On"}
        Dim tmp_HUD2() As String = New String() {"Off", "Beampath distance", "Surface Distance", "Depth", "Height", "F-F"}
        Dim tmp_DACMode() As String = New String() {"Off", "-", "On"}
        Dim tmp_DACCurve() As String = New String() {"DAC", "DAC & -6/-12dB", "DAC & -6/-14dB", "DAC & -2/-6/-10dB", "DAC & -2dB", "DAC & -6dB", "DAC & -10dB"}
        Dim tmp_DACTrigger() As String = New String() {"DAC", "DAC -2dB", "DAC -6dB", "DAC -10dB", "DAC -12dB", "DAC -14dB", "Gate Trigger"}
        Dim tmp_AWS() As String = New String() {"Off", "Set AWS reference level", "On"}
        Dim tmp_Units() As String = New String() {"Metric", "Imperial", "Microseconds"}
        Dim tmp_Click() As String = New String() {"Off", "Key Click", "Wheel Click", "Both"}
        Dim tmp_Smooth() As String = New String() {"Off", "Smooth", "Fill"}
        Dim tmp_Alarm() As String = New String() {"On", "Off"}
        Dim tmp_ScreenType() As String = New String() {"PAL", "NTSC"}
        Dim tmp_Graticule() As String = New String() {"Off", "Full", "Sparse", "50%", "1/2 Skip", ""}
        ' Used below to turn the TX damping code into text.
        Dim tmp_Damping() As String = New String() {"50", "400"}
        Dim tmp_APIState() As String = New String() {"OFF", "REF", "ON"}
        Dim tmp_TCGCurve() As String = New String() {"On", "Off"}
        Dim tmp_Reference() As String = New String() {"Backwall", "Flat Bottom", "Side drilled hole"}
        Dim tmp_AVGTrigger() As String = New String() {"Trigger on curve", "", "", "", "", "", "Trigger on Gate"}
        Dim tmp_AVGMode() As String = New String() {"Off", "Set Probe", "Set Attenuation", "Set Reference", "Set Signal", "On"}
        Dim tmp_TCGMode() As String = New String() {"Off", "", "On"}

        ' Resetting ReportData and the panel first matters because several branches below write
        ' nothing when a value is "N/A" or empty, so those fields keep their reset state instead
        ' of the previous record's values.
        InitialiseDFDTypeStruct(ReportData)
        ClearPanel(ReportData)
        'copy the new data from the DFD structure into the object specific DFD's
        ReportData.CAL = DFD.CAL 'copy cal to the report struct
        Txt_CP_Range.Text = DFD.CAL.Range.Value
        Txt_CP_Delay.Text = DFD.CAL.Delay.Value
        Txt_CP_Velocity.Text = DFD.CAL.Velocity.Value
        Txt_CP_Zero.Text = DFD.CAL.Zero.Value
        Txt_CP_Gain.Text = DFD.CAL.Gain.Value
        Txt_CP_RefGain.Text = DFD.CAL.RefGain.Value
        ' Each group is assigned to ReportData as a whole before single fields are overwritten;
        ' swapping that order would put the raw stored values back over the overwrites.
        ReportData.AMP = DFD.AMP 'copy Amp to the report struct
        ' A FreqString of "N/A" means no frequency text was stored, so the numeric Frequency value
        ' is shown instead.
        If DFD.AMP.FreqString.Value = "N/A" Then
            Txt_CP_Freq.Text = DFD.AMP.Frequency.Value
            ReportData.AMP.FreqString.Value = Lbl_Freq.Text
        Else
            Txt_CP_Freq.Text = DFD.AMP.FreqString.Value
        End If
        ' Both branches store the caption of Lbl_Detect in ReportData; only the panel text
        ' differs, "N/A" or the looked-up detector text.
        If DFD.AMP.Detector.Value = "N/A" Then
            Txt_CP_Detect.Text = "N/A"
            ReportData.AMP.Detector.Value = Lbl_Detect.Text
        Else
            Txt_CP_Detect.Text = IsTextNumeric(tmp_Det, DFD.AMP.Detector.Value)
            ReportData.AMP.Detector.Value = Lbl_Detect.Text
        End If
        Txt_CP_Contour.Text = DFD.AMP.Contour.Value
        Txt_CP_Reject.Text = DFD.AMP.Reject.Value
        ReportData.TX = DFD.TX 'copy Tx to the report struct
        Dim tmp_TxMode() As String = New String() {"Single", "Double"}
        Txt_CP_Type.Text = IsTextNumeric(tmp_TxMode, DFD.TX.mode.Value) 'Display the Texts from the DFD structure
        ReportData.TX.mode.Value = Lbl_Type.Text
        Txt_CP_TXWidth.Text = DFD.TX.Width.Value
        ' When a damping value exists, the Edge row is reused for it, caption included. Calling
        ' Refresh_Panel_CalTab_Labels afterwards would put the Edge caption back on Lbl_CP_Edge.
        If DFD.TX.Damping.Value <> "N/A" Then
            Lbl_CP_Edge.Text = DFD.TX.Damping.Tag
            Txt_CP_Edge.Text = IsTextNumeric(tmp_Damping, DFD.TX.Damping.Value)
            ReportData.TX.Damping.Value = Lbl_Edge.Text
        Else
            Lbl_CP_Edge.Text = DFD.TX.Edge.Tag
            Txt_CP_Edge.Text = DFD.TX.Edge.Value
        End If
        Txt_CP_PRF.Text = DFD.TX.PRFMax.Value
        ' InStr matches "N/A" anywhere in the text, so a value such as "N/A V" also takes this
        ' branch, not only an exact "N/A".
        If InStr(DFD.TX.Volts.Value, "N/A") <> 0 Then
            Txt_CP_Volts.Text = "N/A"
            ReportData.TX.Volts.Value = Lbl_Volts.Text
        Else
            Txt_CP_Volts.Text = IsTextNumeric(tmp_TXVoltage, DFD.TX.Volts.Value)
            ReportData.TX.Volts.Value = Lbl_Volts.Text
        End If
        ReportData.MEAS = DFD.MEAS
        Txt_CP_Mode.Text = IsTextNumeric(tmp_MeasMode, DFD.MEAS.mode.Value)
        ReportData.MEAS.mode.Value = Lbl_MeasMode.Text
        Txt_CP_Trig.Text = IsTextNumeric(tmp_Contour, DFD.MEAS.Trigger.Value)
        ReportData.MEAS.Trigger.Value = Lbl_Trig_mode.Text
        ' When Hud is "N/A", the HUD box and the report field keep their reset values.
        If DFD.MEAS.Hud.Value <> "N/A" Then
            Txt_CP_HUD.Text = IsTextNumeric(tmp_HUD, DFD.MEAS.Hud.Value)
            ReportData.MEAS.Hud.Value = Lbl_Hud.Text
        End If
        ' This test runs after the Hud test, so when both values are present the Hud2 text
        ' replaces the Hud text. For example, Hud "1" and Hud2 "3" end with the result from the
        ' tmp_HUD2 table in Txt_CP_HUD.
        If DFD.MEAS.Hud2.Value <> "N/A" And DFD.MEAS.Hud2.Value <> Nothing Then
            Txt_CP_HUD.Text = IsTextNumeric(tmp_HUD2, DFD.MEAS.Hud2.Value)
            ReportData.MEAS.Hud.Value = Lbl_Hud.Text
        End If
        Txt_CP_Tmin.Text = IsTextNumeric(tmp_HUD, DFD.MEAS.TMin.Value)
        ReportData.MEAS.TMin.Value = Lbl_TMin.Text
        Txt_CP_Distance.Text = DFD.MEAS.Distance.Value
        ' An empty height leaves the panel value as it was after ClearPanel. Val reads text that is
        ' not a number, such as "N/A", as 0.
        If DFD.MEAS.height.Value <> "" Then
            ' Any height of 2000 or more is shown as "--". For example, "2500" gives "--" and
            ' "12.5" is shown as stored. "N/A" reads as 0, so it is shown unchanged.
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
        ' UTILS and VIDEO settings go only into ReportData as looked-up text. No panel control is
        ' written for them here.
        ReportData.UTILS = DFD.UTILS
        ReportData.UTILS.Units.Value = IsTextNumeric(tmp_Units, DFD.UTILS.Units.Value)
        ReportData.UTILS.Click.Value = IsTextNumeric(tmp_Click, DFD.UTILS.Click.Value)
        ReportData.UTILS.Smooth.Value = IsTextNumeric(tmp_Smooth, DFD.UTILS.Smooth.Value)
        ReportData.UTILS.Alarm.Value = IsTextNumeric(tmp_Alarm, DFD.UTILS.Alarm.Value)
        ReportData.VIDEO = DFD.VIDEO
        ' ScreenType in the report is derived from the stored video mode value, not from a
        ' ScreenType value in the record.
        ReportData.VIDEO.ScreenType.Value = IsTextNumeric(tmp_ScreenType, DFD.VIDEO.mode.Value)
        ReportData.VIDEO.Graticule.Value = IsTextNumeric(tmp_Graticule, DFD.VIDEO.Graticule.Value)
        ' The notes and the record's IsValid flag are passed on together, so DisplayNotes can
        ' decide how the notes appear for this record.
        DisplayNotes(DFD.Notes, DFD.IsValid)
    End Sub

    ''' <summary>
    ''' Each caption comes from the Tag of the field whose value Display_PanelCal puts in the
    ''' matching text box. The T_BScanStore overload below sets the same labels in the same order,
    ''' so a label added to one overload needs adding to the other.
    ''' </summary>
    Private Sub Refresh_Panel_CalTab_Labels(ByVal DFD As DataStructures.DFDType)
        Lbl_CP_Range.Text = DFD.CAL.Range.Tag
        Lbl_CP_Delay.Text = DFD.CAL.Delay.Tag
        Lbl_CP_Velocity.Text = DFD.CAL.Velocity.Tag
        Lbl_CP_Zero.Text = DFD.CAL.Zero.Tag
        Lbl_CP_Gain.Text = DFD.CAL.Gain.Tag
        Lbl_CP_RefGain.Text = DFD.CAL.RefGain.Tag
        Lbl_CP_Freq.Text = DFD.AMP.Frequency.Tag
        Lbl_CP_Detect.Text = DFD.AMP.Detector.Tag
        Lbl_CP_Contour.Text = DFD.AMP.Contour.Tag
        Lbl_CP_Reject.Text = DFD.AMP.Reject.Tag
        Lbl_CP_PRFMax.Text = DFD.TX.PRFMax.Tag
        Lbl_CP_TXWidth.Text = DFD.TX.Width.Tag
        Lbl_CP_Volts.Text = DFD.TX.Volts.Tag
        Lbl_CP_Edge.Text = DFD.TX.Edge.Tag
        Lbl_CP_Type.Text = DFD.TX.mode.Tag
        Lbl_CP_MeasMode.Text = DFD.MEAS.mode.Tag
        Lbl_CP_HUD.Text = DFD.MEAS.Hud.Tag
        Lbl_CP_TrigMode.Text = DFD.MEAS.Trigger.Tag
        Lbl_CP_TMin.Text = DFD.MEAS.TMin.Tag
        Lbl_CP_Blank.Text = DFD.MEAS.Blanking.Tag
        Lbl_CP_Angle.Text = DFD.MEAS.Angle.Tag
        Lbl_CP_Thick.Text = DFD.MEAS.Thick.Tag
        Lbl_CP_XOff.Text = DFD.MEAS.Offset.Tag
        Lbl_CP_Distance.Text = DFD.MEAS.Distance.Tag
        Lbl_CP_Height.Text = DFD.MEAS.height.Tag
    End Sub

    ''' <summary>
    ''' This overload takes the same kind of record that Display_PanelCal takes. Its Edge caption
    ''' replaces the Damping caption that Display_PanelCal sets when a damping value exists.
    ''' </summary>
    Private Sub Refresh_Panel_CalTab_Labels(ByVal DFD As DataStructures.T_BScanStore)
        Lbl_CP_Range.Text = DFD.CAL.Range.Tag
        Lbl_CP_Delay.Text = DFD.CAL.Delay.Tag
        Lbl_CP_Velocity.Text = DFD.CAL.Velocity.Tag
        Lbl_CP_Zero.Text = DFD.CAL.Zero.Tag
        Lbl_CP_Gain.Text = DFD.CAL.Gain.Tag
        Lbl_CP_RefGain.Text = DFD.CAL.RefGain.Tag
        Lbl_CP_Freq.Text = DFD.AMP.Frequency.Tag
        Lbl_CP_Detect.Text = DFD.AMP.Detector.Tag
        Lbl_CP_Contour.Text = DFD.AMP.Contour.Tag
        Lbl_CP_Reject.Text = DFD.AMP.Reject.Tag
        Lbl_CP_PRFMax.Text = DFD.TX.PRFMax.Tag
        Lbl_CP_TXWidth.Text = DFD.TX.Width.Tag
        Lbl_CP_Volts.Text = DFD.TX.Volts.Tag
        Lbl_CP_Edge.Text = DFD.TX.Edge.Tag
        Lbl_CP_Type.Text = DFD.TX.mode.Tag
        Lbl_CP_MeasMode.Text = DFD.MEAS.mode.Tag
        Lbl_CP_HUD.Text = DFD.MEAS.Hud.Tag
        Lbl_CP_TrigMode.Text = DFD.MEAS.Trigger.Tag
        Lbl_CP_TMin.Text = DFD.MEAS.TMin.Tag
        Lbl_CP_Blank.Text = DFD.MEAS.Blanking.Tag
        Lbl_CP_Angle.Text = DFD.MEAS.Angle.Tag
        Lbl_CP_Thick.Text = DFD.MEAS.Thick.Tag
        Lbl_CP_XOff.Text = DFD.MEAS.Offset.Tag
        Lbl_CP_Distance.Text = DFD.MEAS.Distance.Tag
        Lbl_CP_Height.Text = DFD.MEAS.height.Tag
    End Sub

#End Region

End Class
