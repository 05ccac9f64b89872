' Fills the calibration tab's name labels by copying the Tag of each setting in a stored settings
' record into the matching label's Text. Two overloads write to the same labels. The DFDType
' overload covers every settings group. The T_BScanStore overload covers only the CAL, AMP, TX,
' MEAS, GATE, VIDEO and UTILS groups. The declared type of the argument picks the overload at
' compile time. Nothing is computed; each line is a direct copy, so whatever the most recent call
' wrote stays on screen until another call replaces it.
Option Explicit On 

Imports vb = Microsoft.VisualBasic
Imports System.Xml.Serialization
Imports SDMS.DataStructures
Imports Microsoft.Office.Interop
Imports C1.Win.C1FlexGrid

Imports SpreadsheetGear
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class Frm_Waveform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the Tag of every setting in every group of a DFDType record into its caption. A call
    ''' with this overload therefore also overwrites the labels that the T_BScanStore overload
    ''' leaves alone.
    ''' </summary>
    Private Sub Refresh_CalTab_Labels(ByVal DFD As DFDType)

        Lbl_Range_Name.Text = DFD.CAL.Range.Tag
        Lbl_Delay_Name.Text = DFD.CAL.Delay.Tag
        Lbl_Velocity_Name.Text = DFD.CAL.Velocity.Tag
        Lbl_Zero_Name.Text = DFD.CAL.Zero.Tag
        Lbl_Gain_Name.Text = DFD.CAL.Gain.Tag
        Lbl_RefGain_Name.Text = DFD.CAL.RefGain.Tag

        Lbl_Frequency_Name.Text = DFD.AMP.Frequency.Tag
        Lbl_Detect_Name.Text = DFD.AMP.Detector.Tag
        Lbl_Contour_Name.Text = DFD.AMP.Contour.Tag
        Lbl_Reject_Name.Text = DFD.AMP.Reject.Tag

        Lbl_TXPRFMax_Name.Text = DFD.TX.PRFMax.Tag
        lbl_TxWidth_Name.Text = DFD.TX.Width.Tag
        Lbl_Volts_Name.Text = DFD.TX.Volts.Tag
        Lbl_Edge_Name.Text = DFD.TX.Edge.Tag
        ' The Type caption comes from the transmitter's mode setting, not from a field named Type.
        Lbl_Type_Name.Text = DFD.TX.mode.Tag

        Lbl_MeasMode_Name.Text = DFD.MEAS.mode.Tag
        Lbl_Hud_Name.Text = DFD.MEAS.Hud.Tag
        Lbl_Trig_Mode_Name.Text = DFD.MEAS.Trigger.Tag
        Lbl_TMin_Name.Text = DFD.MEAS.TMin.Tag

        Lbl_Blank_Name.Text = DFD.MEAS.Blanking.Tag
        Lbl_Angle_Name.Text = DFD.MEAS.Angle.Tag
        Lbl_Thick_Name.Text = DFD.MEAS.Thick.Tag
        Lbl_Xoff_Name.Text = DFD.MEAS.Offset.Tag
        Lbl_Distance_Name.Text = DFD.MEAS.Distance.Tag
        Lbl_Height_Name.Text = DFD.MEAS.height.Tag

        ' GATE is read by position: index 0 feeds the G1 labels, 1 the G2 labels and 2 the IFT
        ' labels, so the record must hold at least three gate entries. Each gate's Stop caption
        ' takes that gate's Width tag.
        Lbl_G1_Start_Name.Text = DFD.GATE(0).Start.Tag
        Lbl_G1State_Name.Text = DFD.GATE(0).State.Tag
        Lbl_G1Level_Name.Text = DFD.GATE(0).Level.Tag
        Lbl_G1Stop_Name.Text = DFD.GATE(0).Width.Tag

        Lbl_G2_Start_Name.Text = DFD.GATE(1).Start.Tag
        Lbl_G2State_Name.Text = DFD.GATE(1).State.Tag
        Lbl_G2Level_Name.Text = DFD.GATE(1).Level.Tag
        Lbl_G2Stop_Name.Text = DFD.GATE(1).Width.Tag

        Lbl_IFT_Start_Name.Text = DFD.GATE(2).Start.Tag
        Lbl_IFTState_Name.Text = DFD.GATE(2).State.Tag
        Lbl_IFTLevel_Name.Text = DFD.GATE(2).Level.Tag
        Lbl_IFTStop_Name.Text = DFD.GATE(2).Width.Tag

        ' The DAC, AVG, AWS, AGC, TCG, BEA and API groups from here down appear only in this
        ' overload and have no counterpart in the T_BScanStore version.
        Lbl_DACMode_Name.Text = DFD.DAC.mode.Tag
        Lbl_DACTrigger_Name.Text = DFD.DAC.Trigger.Tag
        Lbl_CurveSelect_Name.Text = DFD.DAC.CurveSelect.Tag
        Lbl_DAC_REFGain_Name.Text = DFD.DAC.RefGain.Tag
        Lbl_DAC_Delay_Name.Text = DFD.DAC.Delay.Tag
        Lbl_DACRange.Text = DFD.DAC.Range.Tag

        Lbl_AVGMode_Name.Text = DFD.AVG.mode.Tag
        Lbl_AVGTrigger_Name.Text = DFD.AVG.Trigger.Tag
        Lbl_AVGFrequency_Name.Text = DFD.AVG.ProbeFreq.Tag
        Lbl_AVGTBVel_Name.Text = DFD.AVG.testVelocity.Tag
        Lbl_AVGMattDB_Name.Text = DFD.AVG.MatdB.Tag
        Lbl_AVGRefSize_Name.Text = DFD.AVG.HoleRef.Tag
        Lbl_AVGRefType_Name.Text = DFD.AVG.HoleType.Tag

        Lbl_AWS_Mode_Name.Text = DFD.AWS.mode.Tag
        Lbl_AWS_IndLevel_Name.Text = DFD.AWS.IndLevel.Tag
        Lbl_AWS_Ref_Name.Text = DFD.AWS.Reference.Tag
        Lbl_AWS_IndRating_Name.Text = DFD.AWS.IndRating.Tag
        ' This caption and Lbl_DACRange above break the _Name naming pattern but are filled the
        ' same way, from the group's Tag.
        LBL_AWS_AttFactor.Text = DFD.AWS.AttFactor.Tag

        Lbl_AGC_Height_Name.Text = DFD.AGC.height.Tag
        Lbl_AGC_Mode_Name.Text = DFD.AGC.mode.Tag

        Lbl_TCG_Mode_Name.Text = DFD.TCG.mode.Tag
        Lbl_TCGRange_Name.Text = DFD.TCG.Range.Tag
        Lbl_TCGDelay_Name.Text = DFD.TCG.Delay.Tag
        Lbl_TCGRefGain_Name.Text = DFD.TCG.TCGRefGain.Tag
        Lbl_TCG_CurveSelect_Name.Text = DFD.TCG.CurveSelect.Tag

        Lbl_Screen_Type_Name.Text = DFD.VIDEO.ScreenType.Tag
        Lbl_Brightness_Name.Text = DFD.VIDEO.Brightness.Tag
        Lbl_Graticle_Name.Text = DFD.VIDEO.Graticule.Tag

        Lbl_Utils_Units_Name.Text = DFD.UTILS.Units.Tag
        Lbl_Units_Alarm_Name.Text = DFD.UTILS.Alarm.Tag
        Lbl_Utils_Click_Name.Text = DFD.UTILS.Click.Tag
        Lbl_Utils_Smooth_Name.Text = DFD.UTILS.Smooth.Tag

        Lbl_BEAMode_Name.Text = DFD.BEA.mode.Tag
        Lbl_BEAAttenuation_Name.Text = DFD.BEA.Attenuation.Tag
        Lbl_BEAStartPos_Name.Text = DFD.BEA.StartPos.Tag

        ' The API captions use Label-suffixed controls but follow the same rule; the mode caption
        ' takes the Tag of the State setting.
        Lbl_API_Mode_Label.Text = DFD.API.State.Tag
        Lbl_API_KFactor_Label.Text = DFD.API.KFactor.Tag
        Lbl_API_Di_Label.Text = DFD.API.DepthIndication.Tag
        Lbl_API_Dr_Label.Text = DFD.API.DepthReference.Tag


    End Sub

    ''' <summary>
    ''' Refreshes only the captions a T_BScanStore provides. The DAC, AVG, AWS, AGC, TCG, BEA and
    ''' API labels are not touched, so they keep whatever text an earlier DFDType call wrote. For
    ''' example, a DAC mode caption from a previous record stays visible after this call.
    ''' </summary>
    Private Sub Refresh_CalTab_Labels(ByVal DFD As T_BScanStore)

        Lbl_Range_Name.Text = DFD.CAL.Range.Tag
        Lbl_Delay_Name.Text = DFD.CAL.Delay.Tag
        Lbl_Velocity_Name.Text = DFD.CAL.Velocity.Tag
        Lbl_Zero_Name.Text = DFD.CAL.Zero.Tag
        Lbl_Gain_Name.Text = DFD.CAL.Gain.Tag
        Lbl_RefGain_Name.Text = DFD.CAL.RefGain.Tag

        Lbl_Frequency_Name.Text = DFD.AMP.Frequency.Tag
        Lbl_Detect_Name.Text = DFD.AMP.Detector.Tag
        Lbl_Contour_Name.Text = DFD.AMP.Contour.Tag
        Lbl_Reject_Name.Text = DFD.AMP.Reject.Tag

        Lbl_TXPRFMax_Name.Text = DFD.TX.PRFMax.Tag
        lbl_TxWidth_Name.Text = DFD.TX.Width.Tag
        Lbl_Volts_Name.Text = DFD.TX.Volts.Tag
        Lbl_Edge_Name.Text = DFD.TX.Edge.Tag
        Lbl_Type_Name.Text = DFD.TX.mode.Tag

        Lbl_MeasMode_Name.Text = DFD.MEAS.mode.Tag
        Lbl_Hud_Name.Text = DFD.MEAS.Hud.Tag
        Lbl_Trig_Mode_Name.Text = DFD.MEAS.Trigger.Tag
        Lbl_TMin_Name.Text = DFD.MEAS.TMin.Tag

        Lbl_Blank_Name.Text = DFD.MEAS.Blanking.Tag
        Lbl_Angle_Name.Text = DFD.MEAS.Angle.Tag
        Lbl_Thick_Name.Text = DFD.MEAS.Thick.Tag
        Lbl_Xoff_Name.Text = DFD.MEAS.Offset.Tag
        Lbl_Distance_Name.Text = DFD.MEAS.Distance.Tag
        Lbl_Height_Name.Text = DFD.MEAS.height.Tag

        ' Same gate mapping as the other overload: indices 0, 1 and 2 feed G1, G2 and IFT, and
        ' each gate's Width tag feeds its Stop caption.
        Lbl_G1_Start_Name.Text = DFD.GATE(0).Start.Tag
        Lbl_G1State_Name.Text = DFD.GATE(0).State.Tag
        Lbl_G1Level_Name.Text = DFD.GATE(0).Level.Tag
        Lbl_G1Stop_Name.Text = DFD.GATE(0).Width.Tag

        Lbl_G2_Start_Name.Text = DFD.GATE(1).Start.Tag
        Lbl_G2State_Name.Text = DFD.GATE(1).State.Tag
        Lbl_G2Level_Name.Text = DFD.GATE(1).Level.Tag
        Lbl_G2Stop_Name.Text = DFD.GATE(1).Width.Tag

        Lbl_IFT_Start_Name.Text = DFD.GATE(2).Start.Tag
        Lbl_IFTState_Name.Text = DFD.GATE(2).State.Tag
        Lbl_IFTLevel_Name.Text = DFD.GATE(2).Level.Tag
        Lbl_IFTStop_Name.Text = DFD.GATE(2).Width.Tag

        ' This overload goes straight from the gates to VIDEO, with no DAC-to-API block in
        ' between, unlike the DFDType version.
        Lbl_Screen_Type_Name.Text = DFD.VIDEO.ScreenType.Tag
        Lbl_Brightness_Name.Text = DFD.VIDEO.Brightness.Tag
        Lbl_Graticle_Name.Text = DFD.VIDEO.Graticule.Tag

        ' The UTILS block is the last group either overload writes. Lbl_Units_Alarm_Name takes the
        ' Alarm tag despite its Units prefix.
        Lbl_Utils_Units_Name.Text = DFD.UTILS.Units.Tag
        Lbl_Units_Alarm_Name.Text = DFD.UTILS.Alarm.Tag
        Lbl_Utils_Click_Name.Text = DFD.UTILS.Click.Tag
        Lbl_Utils_Smooth_Name.Text = DFD.UTILS.Smooth.Tag

    End Sub
End Class
