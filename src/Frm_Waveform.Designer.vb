Partial Class Frm_Waveform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The file trees on the left, the viewports (PictureBox1 and Pic_ViewPort2 to 5) and below
    ''' them the calibration tabs, each tab's group boxes holding caption and value labels.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SuspendLayout()
        Me.CAL_GroupBox = New System.Windows.Forms.GroupBox With {.Name = "CAL_GroupBox", .Text = "Calibration", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_Range_Name = NewLabel("Lbl_Range_Name", "")
        Me.Lbl_Range = NewLabel("Lbl_Range", "")
        Me.Lbl_Delay_Name = NewLabel("Lbl_Delay_Name", "")
        Me.Lbl_Delay = NewLabel("Lbl_Delay", "")
        Me.Lbl_Velocity_Name = NewLabel("Lbl_Velocity_Name", "")
        Me.Lbl_Velocity = NewLabel("Lbl_Velocity", "")
        Me.Lbl_Zero_Name = NewLabel("Lbl_Zero_Name", "")
        Me.Lbl_Zero = NewLabel("Lbl_Zero", "")
        Me.Lbl_Gain_Name = NewLabel("Lbl_Gain_Name", "")
        Me.Lbl_Gain = NewLabel("Lbl_Gain", "")
        Me.Lbl_RefGain_Name = NewLabel("Lbl_RefGain_Name", "")
        Me.Lbl_RefGain = NewLabel("Lbl_RefGain", "")
        Me.Lbl_Frequency_Name = NewLabel("Lbl_Frequency_Name", "")
        Me.Lbl_Freq = NewLabel("Lbl_Freq", "")
        Me.Lbl_Detect_Name = NewLabel("Lbl_Detect_Name", "")
        Me.Lbl_Detect = NewLabel("Lbl_Detect", "")
        Me.Lbl_Contour_Name = NewLabel("Lbl_Contour_Name", "")
        Me.Lbl_Contour = NewLabel("Lbl_Contour", "")
        Me.Lbl_Reject_Name = NewLabel("Lbl_Reject_Name", "")
        Me.Lbl_Reject = NewLabel("Lbl_Reject", "")
        PlaceRows(Me.CAL_GroupBox, 3, Me.Lbl_Range_Name, Me.Lbl_Range, Me.Lbl_Delay_Name, Me.Lbl_Delay, Me.Lbl_Velocity_Name, Me.Lbl_Velocity, Me.Lbl_Zero_Name, Me.Lbl_Zero, Me.Lbl_Gain_Name, Me.Lbl_Gain, Me.Lbl_RefGain_Name, Me.Lbl_RefGain, Me.Lbl_Frequency_Name, Me.Lbl_Freq, Me.Lbl_Detect_Name, Me.Lbl_Detect, Me.Lbl_Contour_Name, Me.Lbl_Contour, Me.Lbl_Reject_Name, Me.Lbl_Reject)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox3", .Text = "Transmitter", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_Type_Name = NewLabel("Lbl_Type_Name", "")
        Me.Lbl_Type = NewLabel("Lbl_Type", "")
        Me.lbl_TxWidth_Name = NewLabel("lbl_TxWidth_Name", "")
        Me.Lbl_TxWidth = NewLabel("Lbl_TxWidth", "")
        Me.Lbl_Volts_Name = NewLabel("Lbl_Volts_Name", "")
        Me.Lbl_Volts = NewLabel("Lbl_Volts", "")
        Me.Lbl_Edge_Name = NewLabel("Lbl_Edge_Name", "")
        Me.Lbl_Edge = NewLabel("Lbl_Edge", "")
        Me.Lbl_TXPRFMax_Name = NewLabel("Lbl_TXPRFMax_Name", "")
        Me.Lbl_TXPRFMax = NewLabel("Lbl_TXPRFMax", "")
        PlaceRows(Me.GroupBox3, 3, Me.Lbl_Type_Name, Me.Lbl_Type, Me.lbl_TxWidth_Name, Me.Lbl_TxWidth, Me.Lbl_Volts_Name, Me.Lbl_Volts, Me.Lbl_Edge_Name, Me.Lbl_Edge, Me.Lbl_TXPRFMax_Name, Me.Lbl_TXPRFMax)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox7", .Text = "Measurement", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_MeasMode_Name = NewLabel("Lbl_MeasMode_Name", "")
        Me.Lbl_MeasMode = NewLabel("Lbl_MeasMode", "")
        Me.Lbl_Trig_Mode_Name = NewLabel("Lbl_Trig_Mode_Name", "")
        Me.Lbl_Trig_mode = NewLabel("Lbl_Trig_mode", "")
        Me.Lbl_Hud_Name = NewLabel("Lbl_Hud_Name", "")
        Me.Lbl_Hud = NewLabel("Lbl_Hud", "")
        Me.Lbl_TMin_Name = NewLabel("Lbl_TMin_Name", "")
        Me.Lbl_TMin = NewLabel("Lbl_TMin", "")
        Me.Lbl_Blank_Name = NewLabel("Lbl_Blank_Name", "")
        Me.Lbl_Blank = NewLabel("Lbl_Blank", "")
        Me.Lbl_Angle_Name = NewLabel("Lbl_Angle_Name", "")
        Me.Lbl_Angle = NewLabel("Lbl_Angle", "")
        Me.Lbl_Thick_Name = NewLabel("Lbl_Thick_Name", "")
        Me.Lbl_Thick = NewLabel("Lbl_Thick", "")
        Me.Lbl_Xoff_Name = NewLabel("Lbl_Xoff_Name", "")
        Me.Lbl_Xoff = NewLabel("Lbl_Xoff", "")
        Me.Lbl_Distance_Name = NewLabel("Lbl_Distance_Name", "")
        Me.Lbl_Distance = NewLabel("Lbl_Distance", "")
        Me.Lbl_Height_Name = NewLabel("Lbl_Height_Name", "")
        Me.Lbl_Height = NewLabel("Lbl_Height", "")
        PlaceRows(Me.GroupBox7, 3, Me.Lbl_MeasMode_Name, Me.Lbl_MeasMode, Me.Lbl_Trig_Mode_Name, Me.Lbl_Trig_mode, Me.Lbl_Hud_Name, Me.Lbl_Hud, Me.Lbl_TMin_Name, Me.Lbl_TMin, Me.Lbl_Blank_Name, Me.Lbl_Blank, Me.Lbl_Angle_Name, Me.Lbl_Angle, Me.Lbl_Thick_Name, Me.Lbl_Thick, Me.Lbl_Xoff_Name, Me.Lbl_Xoff, Me.Lbl_Distance_Name, Me.Lbl_Distance, Me.Lbl_Height_Name, Me.Lbl_Height)
        Me.GrpBox_Gate1 = New System.Windows.Forms.GroupBox With {.Name = "GrpBox_Gate1", .Text = "Gate 1", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(195, 118)}
        Me.Lbl_G1State_Name = NewLabel("Lbl_G1State_Name", "")
        Me.Lbl_G1_State = NewLabel("Lbl_G1_State", "")
        Me.Lbl_G1_Start_Name = NewLabel("Lbl_G1_Start_Name", "")
        Me.Lbl_G1_Start = NewLabel("Lbl_G1_Start", "")
        Me.Lbl_G1Stop_Name = NewLabel("Lbl_G1Stop_Name", "")
        Me.Lbl_G1_Stop = NewLabel("Lbl_G1_Stop", "")
        Me.Lbl_G1Level_Name = NewLabel("Lbl_G1Level_Name", "")
        Me.Lbl_G1_Level = NewLabel("Lbl_G1_Level", "")
        PlaceRows(Me.GrpBox_Gate1, 1, Me.Lbl_G1State_Name, Me.Lbl_G1_State, Me.Lbl_G1_Start_Name, Me.Lbl_G1_Start, Me.Lbl_G1Stop_Name, Me.Lbl_G1_Stop, Me.Lbl_G1Level_Name, Me.Lbl_G1_Level)
        Me.GrpBox_Gate2 = New System.Windows.Forms.GroupBox With {.Name = "GrpBox_Gate2", .Text = "Gate 2", .Location = New System.Drawing.Point(201, 2), .Size = New System.Drawing.Size(195, 118)}
        Me.Lbl_G2State_Name = NewLabel("Lbl_G2State_Name", "")
        Me.Lbl_G2_State = NewLabel("Lbl_G2_State", "")
        Me.Lbl_G2_Start_Name = NewLabel("Lbl_G2_Start_Name", "")
        Me.Lbl_G2_Start = NewLabel("Lbl_G2_Start", "")
        Me.Lbl_G2Stop_Name = NewLabel("Lbl_G2Stop_Name", "")
        Me.Lbl_G2_Stop = NewLabel("Lbl_G2_Stop", "")
        Me.Lbl_G2Level_Name = NewLabel("Lbl_G2Level_Name", "")
        Me.Lbl_G2_Level = NewLabel("Lbl_G2_Level", "")
        PlaceRows(Me.GrpBox_Gate2, 1, Me.Lbl_G2State_Name, Me.Lbl_G2_State, Me.Lbl_G2_Start_Name, Me.Lbl_G2_Start, Me.Lbl_G2Stop_Name, Me.Lbl_G2_Stop, Me.Lbl_G2Level_Name, Me.Lbl_G2_Level)
        Me.GrpBox_GateIFT = New System.Windows.Forms.GroupBox With {.Name = "GrpBox_GateIFT", .Text = "IFT", .Location = New System.Drawing.Point(398, 2), .Size = New System.Drawing.Size(195, 118)}
        Me.Lbl_IFTState_Name = NewLabel("Lbl_IFTState_Name", "")
        Me.Lbl_IFT_State = NewLabel("Lbl_IFT_State", "")
        Me.Lbl_IFT_Start_Name = NewLabel("Lbl_IFT_Start_Name", "")
        Me.Lbl_IFT_Start = NewLabel("Lbl_IFT_Start", "")
        Me.Lbl_IFTStop_Name = NewLabel("Lbl_IFTStop_Name", "")
        Me.Lbl_IFT_Stop = NewLabel("Lbl_IFT_Stop", "")
        Me.Lbl_IFTLevel_Name = NewLabel("Lbl_IFTLevel_Name", "")
        Me.Lbl_IFT_Level = NewLabel("Lbl_IFT_Level", "")
        PlaceRows(Me.GrpBox_GateIFT, 1, Me.Lbl_IFTState_Name, Me.Lbl_IFT_State, Me.Lbl_IFT_Start_Name, Me.Lbl_IFT_Start, Me.Lbl_IFTStop_Name, Me.Lbl_IFT_Stop, Me.Lbl_IFTLevel_Name, Me.Lbl_IFT_Level)
        Me.GroupBox11 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox11", .Text = "AVG", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_AVGMode_Name = NewLabel("Lbl_AVGMode_Name", "")
        Me.Lbl_AVGMode = NewLabel("Lbl_AVGMode", "")
        Me.Lbl_AVGERS_Name = NewLabel("Lbl_AVGERS_Name", "ERS")
        Me.Lbl_AVGERS = NewLabel("Lbl_AVGERS", "")
        Me.Lbl_AVGRefSize_Name = NewLabel("Lbl_AVGRefSize_Name", "")
        Me.Lbl_AVGRefSize = NewLabel("Lbl_AVGRefSize", "")
        Me.Lbl_AVGRefType_Name = NewLabel("Lbl_AVGRefType_Name", "")
        Me.Lbl_AVGRefType = NewLabel("Lbl_AVGRefType", "")
        Me.Lbl_RefPoint_Name = NewLabel("Lbl_RefPoint_Name", "Ref point")
        Me.Lbl_AVGRefPoint = NewLabel("Lbl_AVGRefPoint", "")
        Me.Lbl_AVGFrequency_Name = NewLabel("Lbl_AVGFrequency_Name", "")
        Me.Lbl_AVGFrequency = NewLabel("Lbl_AVGFrequency", "")
        Me.Lbl_AVGMattDB_Name = NewLabel("Lbl_AVGMattDB_Name", "")
        Me.Lbl_AVGMattDB = NewLabel("Lbl_AVGMattDB", "")
        Me.Lbl_AVGTBVel_Name = NewLabel("Lbl_AVGTBVel_Name", "")
        Me.Lbl_AVGTBVel = NewLabel("Lbl_AVGTBVel", "")
        Me.Lbl_AVGTLoss_Name = NewLabel("Lbl_AVGTLoss_Name", "T loss")
        Me.Lbl_AVGTLoss = NewLabel("Lbl_AVGTLoss", "")
        Me.Lbl_AVGTrigger_Name = NewLabel("Lbl_AVGTrigger_Name", "")
        Me.Lbl_AVGTrigger = NewLabel("Lbl_AVGTrigger", "")
        PlaceRows(Me.GroupBox11, 3, Me.Lbl_AVGMode_Name, Me.Lbl_AVGMode, Me.Lbl_AVGERS_Name, Me.Lbl_AVGERS, Me.Lbl_AVGRefSize_Name, Me.Lbl_AVGRefSize, Me.Lbl_AVGRefType_Name, Me.Lbl_AVGRefType, Me.Lbl_RefPoint_Name, Me.Lbl_AVGRefPoint, Me.Lbl_AVGFrequency_Name, Me.Lbl_AVGFrequency, Me.Lbl_AVGMattDB_Name, Me.Lbl_AVGMattDB, Me.Lbl_AVGTBVel_Name, Me.Lbl_AVGTBVel, Me.Lbl_AVGTLoss_Name, Me.Lbl_AVGTLoss, Me.Lbl_AVGTrigger_Name, Me.Lbl_AVGTrigger)
        Me.Grp_DAC = New System.Windows.Forms.GroupBox With {.Name = "Grp_DAC", .Text = "DAC", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_DACMode_Name = NewLabel("Lbl_DACMode_Name", "")
        Me.Lbl_DAC_Mode = NewLabel("Lbl_DAC_Mode", "")
        Me.Lbl_CurveSelect_Name = NewLabel("Lbl_CurveSelect_Name", "")
        Me.Lbl_DAC_CurveSelect = NewLabel("Lbl_DAC_CurveSelect", "")
        Me.Lbl_DACTrigger_Name = NewLabel("Lbl_DACTrigger_Name", "")
        Me.Lbl_DAC_Trigger = NewLabel("Lbl_DAC_Trigger", "")
        Me.Lbl_DAC_Delay_Name = NewLabel("Lbl_DAC_Delay_Name", "")
        Me.Lbl_DAC_Delay = NewLabel("Lbl_DAC_Delay", "")
        Me.Lbl_DACRange = NewLabel("Lbl_DACRange", "")
        Me.Lbl_DAC_Range = NewLabel("Lbl_DAC_Range", "")
        Me.Lbl_DAC_REFGain_Name = NewLabel("Lbl_DAC_REFGain_Name", "")
        Me.Lbl_DAC_RefGain = NewLabel("Lbl_DAC_RefGain", "")
        PlaceRows(Me.Grp_DAC, 3, Me.Lbl_DACMode_Name, Me.Lbl_DAC_Mode, Me.Lbl_CurveSelect_Name, Me.Lbl_DAC_CurveSelect, Me.Lbl_DACTrigger_Name, Me.Lbl_DAC_Trigger, Me.Lbl_DAC_Delay_Name, Me.Lbl_DAC_Delay, Me.Lbl_DACRange, Me.Lbl_DAC_Range, Me.Lbl_DAC_REFGain_Name, Me.Lbl_DAC_RefGain)
        Me.Grp_AWS = New System.Windows.Forms.GroupBox With {.Name = "Grp_AWS", .Text = "AWS", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_AWS_Mode_Name = NewLabel("Lbl_AWS_Mode_Name", "")
        Me.Lbl_AWS_Mode = NewLabel("Lbl_AWS_Mode", "")
        Me.Lbl_AWS_Ref_Name = NewLabel("Lbl_AWS_Ref_Name", "")
        Me.Lbl_AWS_Ref = NewLabel("Lbl_AWS_Ref", "")
        Me.Lbl_AWS_IndLevel_Name = NewLabel("Lbl_AWS_IndLevel_Name", "")
        Me.Lbl_IndLevel = NewLabel("Lbl_IndLevel", "")
        Me.LBL_AWS_AttFactor = NewLabel("LBL_AWS_AttFactor", "")
        Me.Lbl_AWS_AttenFactor = NewLabel("Lbl_AWS_AttenFactor", "")
        Me.Lbl_AWS_IndRating_Name = NewLabel("Lbl_AWS_IndRating_Name", "")
        Me.Lbl_IndRatng = NewLabel("Lbl_IndRatng", "")
        PlaceRows(Me.Grp_AWS, 3, Me.Lbl_AWS_Mode_Name, Me.Lbl_AWS_Mode, Me.Lbl_AWS_Ref_Name, Me.Lbl_AWS_Ref, Me.Lbl_AWS_IndLevel_Name, Me.Lbl_IndLevel, Me.LBL_AWS_AttFactor, Me.Lbl_AWS_AttenFactor, Me.Lbl_AWS_IndRating_Name, Me.Lbl_IndRatng)
        Me.GroupBox10 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox10", .Text = "TCG", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_TCG_Mode_Name = NewLabel("Lbl_TCG_Mode_Name", "")
        Me.Lbl_TCG_Mode = NewLabel("Lbl_TCG_Mode", "")
        Me.Lbl_TCG_CurveSelect_Name = NewLabel("Lbl_TCG_CurveSelect_Name", "")
        Me.Lbl_TCG_CurveSelect = NewLabel("Lbl_TCG_CurveSelect", "")
        Me.Lbl_TCGDelay_Name = NewLabel("Lbl_TCGDelay_Name", "")
        Me.Lbl_TCGDelay = NewLabel("Lbl_TCGDelay", "")
        Me.Lbl_TCGRange_Name = NewLabel("Lbl_TCGRange_Name", "")
        Me.Lbl_TCGRange = NewLabel("Lbl_TCGRange", "")
        Me.Lbl_TCGRefGain_Name = NewLabel("Lbl_TCGRefGain_Name", "")
        Me.Lbl_TCGRefGain = NewLabel("Lbl_TCGRefGain", "")
        PlaceRows(Me.GroupBox10, 3, Me.Lbl_TCG_Mode_Name, Me.Lbl_TCG_Mode, Me.Lbl_TCG_CurveSelect_Name, Me.Lbl_TCG_CurveSelect, Me.Lbl_TCGDelay_Name, Me.Lbl_TCGDelay, Me.Lbl_TCGRange_Name, Me.Lbl_TCGRange, Me.Lbl_TCGRefGain_Name, Me.Lbl_TCGRefGain)
        Me.GroupBox12 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox12", .Text = "AGC", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_AGC_Mode_Name = NewLabel("Lbl_AGC_Mode_Name", "")
        Me.Lbl_AGC_Mode = NewLabel("Lbl_AGC_Mode", "")
        Me.Lbl_AGC_Height_Name = NewLabel("Lbl_AGC_Height_Name", "")
        Me.Lbl_AGC_Height = NewLabel("Lbl_AGC_Height", "")
        PlaceRows(Me.GroupBox12, 3, Me.Lbl_AGC_Mode_Name, Me.Lbl_AGC_Mode, Me.Lbl_AGC_Height_Name, Me.Lbl_AGC_Height)
        Me.GroupBox9 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox9", .Text = "Video", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(390, 118)}
        Me.Lbl_Screen_Type_Name = NewLabel("Lbl_Screen_Type_Name", "")
        Me.Lbl_Screen_Type = NewLabel("Lbl_Screen_Type", "")
        Me.Lbl_Brightness_Name = NewLabel("Lbl_Brightness_Name", "")
        Me.Lbl_Brightness = NewLabel("Lbl_Brightness", "")
        Me.Lbl_Graticle_Name = NewLabel("Lbl_Graticle_Name", "")
        Me.Lbl_Graticle = NewLabel("Lbl_Graticle", "")
        Me.Lbl_Text_Colour_Name = NewLabel("Lbl_Text_Colour_Name", "Text colour")
        Me.Lbl_Text_Colour = NewLabel("Lbl_Text_Colour", "")
        Me.Lbl_Trace_Colour_Name = NewLabel("Lbl_Trace_Colour_Name", "Trace colour")
        Me.Lbl_Trace_Colour = NewLabel("Lbl_Trace_Colour", "")
        Me.Lbl_Background_Colour_Name = NewLabel("Lbl_Background_Colour_Name", "Background")
        Me.Lbl_Background_Colour = NewLabel("Lbl_Background_Colour", "")
        Me.Lbl_Colour_Colour = NewLabel("Lbl_Colour_Colour", "Colours as on the instrument")
        PlaceRows(Me.GroupBox9, 2, Me.Lbl_Screen_Type_Name, Me.Lbl_Screen_Type, Me.Lbl_Brightness_Name, Me.Lbl_Brightness, Me.Lbl_Graticle_Name, Me.Lbl_Graticle, Me.Lbl_Text_Colour_Name, Me.Lbl_Text_Colour, Me.Lbl_Trace_Colour_Name, Me.Lbl_Trace_Colour, Me.Lbl_Background_Colour_Name, Me.Lbl_Background_Colour, Me.Lbl_Colour_Colour, Nothing)
        Me.GroupBox8 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox8", .Text = "Utilities", .Location = New System.Drawing.Point(398, 2), .Size = New System.Drawing.Size(195, 118)}
        Me.Lbl_Utils_Units_Name = NewLabel("Lbl_Utils_Units_Name", "")
        Me.Lbl_Utils_Units = NewLabel("Lbl_Utils_Units", "")
        Me.Lbl_Utils_Click_Name = NewLabel("Lbl_Utils_Click_Name", "")
        Me.Lbl_Utils_Click = NewLabel("Lbl_Utils_Click", "")
        Me.Lbl_Utils_Smooth_Name = NewLabel("Lbl_Utils_Smooth_Name", "")
        Me.Lbl_Utils_Smooth = NewLabel("Lbl_Utils_Smooth", "")
        Me.Lbl_Units_Alarm_Name = NewLabel("Lbl_Units_Alarm_Name", "")
        Me.Lbl_Units_Alarm = NewLabel("Lbl_Units_Alarm", "")
        PlaceRows(Me.GroupBox8, 1, Me.Lbl_Utils_Units_Name, Me.Lbl_Utils_Units, Me.Lbl_Utils_Click_Name, Me.Lbl_Utils_Click, Me.Lbl_Utils_Smooth_Name, Me.Lbl_Utils_Smooth, Me.Lbl_Units_Alarm_Name, Me.Lbl_Units_Alarm)
        Me.GroupBox13 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox13", .Text = "BEA", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_BEAMode_Name = NewLabel("Lbl_BEAMode_Name", "")
        Me.Lbl_BEAMode = NewLabel("Lbl_BEAMode", "")
        Me.Lbl_BEAStartPos_Name = NewLabel("Lbl_BEAStartPos_Name", "")
        Me.Lbl_BEAStartPos = NewLabel("Lbl_BEAStartPos", "")
        Me.Lbl_BEAAttenuation_Name = NewLabel("Lbl_BEAAttenuation_Name", "")
        Me.Lbl_BEAAttenuation = NewLabel("Lbl_BEAAttenuation", "")
        PlaceRows(Me.GroupBox13, 3, Me.Lbl_BEAMode_Name, Me.Lbl_BEAMode, Me.Lbl_BEAStartPos_Name, Me.Lbl_BEAStartPos, Me.Lbl_BEAAttenuation_Name, Me.Lbl_BEAAttenuation)
        Me.API_GroupBox = New System.Windows.Forms.GroupBox With {.Name = "API_GroupBox", .Text = "API", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_API_Mode_Label = NewLabel("Lbl_API_Mode_Label", "")
        Me.LBL_API_MODE = NewLabel("LBL_API_MODE", "")
        Me.Lbl_API_KFactor_Label = NewLabel("Lbl_API_KFactor_Label", "")
        Me.LBL_API_KFactor = NewLabel("LBL_API_KFactor", "")
        Me.Lbl_API_Di_Label = NewLabel("Lbl_API_Di_Label", "")
        Me.Lbl_API_DepthI = NewLabel("Lbl_API_DepthI", "")
        Me.Lbl_API_Dr_Label = NewLabel("Lbl_API_Dr_Label", "")
        Me.Lbl_API_DepthR = NewLabel("Lbl_API_DepthR", "")
        PlaceRows(Me.API_GroupBox, 3, Me.Lbl_API_Mode_Label, Me.LBL_API_MODE, Me.Lbl_API_KFactor_Label, Me.LBL_API_KFactor, Me.Lbl_API_Di_Label, Me.Lbl_API_DepthI, Me.Lbl_API_Dr_Label, Me.Lbl_API_DepthR)
        Me.Grp_CP_CalFigures = New System.Windows.Forms.GroupBox With {.Name = "Grp_CP_CalFigures", .Text = "Calibration", .Location = New System.Drawing.Point(4, 2), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_CP_Range = NewLabel("Lbl_CP_Range", "")
        Me.Txt_CP_Range = NewLabel("Txt_CP_Range", "")
        Me.Lbl_CP_Delay = NewLabel("Lbl_CP_Delay", "")
        Me.Txt_CP_Delay = NewLabel("Txt_CP_Delay", "")
        Me.Lbl_CP_Velocity = NewLabel("Lbl_CP_Velocity", "")
        Me.Txt_CP_Velocity = NewLabel("Txt_CP_Velocity", "")
        Me.Lbl_CP_Zero = NewLabel("Lbl_CP_Zero", "")
        Me.Txt_CP_Zero = NewLabel("Txt_CP_Zero", "")
        Me.Lbl_CP_Gain = NewLabel("Lbl_CP_Gain", "")
        Me.Txt_CP_Gain = NewLabel("Txt_CP_Gain", "")
        Me.Lbl_CP_RefGain = NewLabel("Lbl_CP_RefGain", "")
        Me.Txt_CP_RefGain = NewLabel("Txt_CP_RefGain", "")
        Me.Lbl_CP_Freq = NewLabel("Lbl_CP_Freq", "")
        Me.Txt_CP_Freq = NewLabel("Txt_CP_Freq", "")
        Me.Lbl_CP_Detect = NewLabel("Lbl_CP_Detect", "")
        Me.Txt_CP_Detect = NewLabel("Txt_CP_Detect", "")
        Me.Lbl_CP_Contour = NewLabel("Lbl_CP_Contour", "")
        Me.Txt_CP_Contour = NewLabel("Txt_CP_Contour", "")
        Me.Lbl_CP_Reject = NewLabel("Lbl_CP_Reject", "")
        Me.Txt_CP_Reject = NewLabel("Txt_CP_Reject", "")
        PlaceRows(Me.Grp_CP_CalFigures, 3, Me.Lbl_CP_Range, Me.Txt_CP_Range, Me.Lbl_CP_Delay, Me.Txt_CP_Delay, Me.Lbl_CP_Velocity, Me.Txt_CP_Velocity, Me.Lbl_CP_Zero, Me.Txt_CP_Zero, Me.Lbl_CP_Gain, Me.Txt_CP_Gain, Me.Lbl_CP_RefGain, Me.Txt_CP_RefGain, Me.Lbl_CP_Freq, Me.Txt_CP_Freq, Me.Lbl_CP_Detect, Me.Txt_CP_Detect, Me.Lbl_CP_Contour, Me.Txt_CP_Contour, Me.Lbl_CP_Reject, Me.Txt_CP_Reject)
        Me.Grp_CP_TXFigures = New System.Windows.Forms.GroupBox With {.Name = "Grp_CP_TXFigures", .Text = "Transmitter", .Location = New System.Drawing.Point(4, 122), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_CP_Type = NewLabel("Lbl_CP_Type", "")
        Me.Txt_CP_Type = NewLabel("Txt_CP_Type", "")
        Me.Lbl_CP_TXWidth = NewLabel("Lbl_CP_TXWidth", "")
        Me.Txt_CP_TXWidth = NewLabel("Txt_CP_TXWidth", "")
        Me.Lbl_CP_Volts = NewLabel("Lbl_CP_Volts", "")
        Me.Txt_CP_Volts = NewLabel("Txt_CP_Volts", "")
        Me.Lbl_CP_Edge = NewLabel("Lbl_CP_Edge", "")
        Me.Txt_CP_Edge = NewLabel("Txt_CP_Edge", "")
        Me.Lbl_CP_PRFMax = NewLabel("Lbl_CP_PRFMax", "")
        Me.Txt_CP_PRF = NewLabel("Txt_CP_PRF", "")
        PlaceRows(Me.Grp_CP_TXFigures, 3, Me.Lbl_CP_Type, Me.Txt_CP_Type, Me.Lbl_CP_TXWidth, Me.Txt_CP_TXWidth, Me.Lbl_CP_Volts, Me.Txt_CP_Volts, Me.Lbl_CP_Edge, Me.Txt_CP_Edge, Me.Lbl_CP_PRFMax, Me.Txt_CP_PRF)
        Me.Grp_CP_Measurement = New System.Windows.Forms.GroupBox With {.Name = "Grp_CP_Measurement", .Text = "Measurement", .Location = New System.Drawing.Point(4, 242), .Size = New System.Drawing.Size(590, 118)}
        Me.Lbl_CP_MeasMode = NewLabel("Lbl_CP_MeasMode", "")
        Me.Txt_CP_Mode = NewLabel("Txt_CP_Mode", "")
        Me.Lbl_CP_TrigMode = NewLabel("Lbl_CP_TrigMode", "")
        Me.Txt_CP_Trig = NewLabel("Txt_CP_Trig", "")
        Me.Lbl_CP_HUD = NewLabel("Lbl_CP_HUD", "")
        Me.Txt_CP_HUD = NewLabel("Txt_CP_HUD", "")
        Me.Lbl_CP_TMin = NewLabel("Lbl_CP_TMin", "")
        Me.Txt_CP_Tmin = NewLabel("Txt_CP_Tmin", "")
        Me.Lbl_CP_Blank = NewLabel("Lbl_CP_Blank", "")
        Me.Txt_CP_Blank = NewLabel("Txt_CP_Blank", "")
        Me.Lbl_CP_Angle = NewLabel("Lbl_CP_Angle", "")
        Me.Txt_CP_Angle = NewLabel("Txt_CP_Angle", "")
        Me.Lbl_CP_Thick = NewLabel("Lbl_CP_Thick", "")
        Me.Txt_CP_Thick = NewLabel("Txt_CP_Thick", "")
        Me.Lbl_CP_XOff = NewLabel("Lbl_CP_XOff", "")
        Me.Txt_CP_Xoff = NewLabel("Txt_CP_Xoff", "")
        Me.Lbl_CP_Distance = NewLabel("Lbl_CP_Distance", "")
        Me.Txt_CP_Distance = NewLabel("Txt_CP_Distance", "")
        Me.Lbl_CP_Height = NewLabel("Lbl_CP_Height", "")
        Me.Txt_CP_Height = NewLabel("Txt_CP_Height", "")
        PlaceRows(Me.Grp_CP_Measurement, 3, Me.Lbl_CP_MeasMode, Me.Txt_CP_Mode, Me.Lbl_CP_TrigMode, Me.Txt_CP_Trig, Me.Lbl_CP_HUD, Me.Txt_CP_HUD, Me.Lbl_CP_TMin, Me.Txt_CP_Tmin, Me.Lbl_CP_Blank, Me.Txt_CP_Blank, Me.Lbl_CP_Angle, Me.Txt_CP_Angle, Me.Lbl_CP_Thick, Me.Txt_CP_Thick, Me.Lbl_CP_XOff, Me.Txt_CP_Xoff, Me.Lbl_CP_Distance, Me.Txt_CP_Distance, Me.Lbl_CP_Height, Me.Txt_CP_Height)
        '
        'Tab_CalibrationData
        '
        Me.Tab_CalibrationData = New DevComponents.DotNetBar.TabControl With {.Name = "Tab_CalibrationData",
            .Location = New System.Drawing.Point(225, 475), .Size = New System.Drawing.Size(602, 153)}
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel1"}
        Me.TAB_NOTES = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_NOTES", .Text = "Notes", .AttachedControl = Me.TabControlPanel1}
        Me.TabControlPanel1.TabItem = Me.TAB_NOTES
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel2"}
        Me.TAB_CAL = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_CAL", .Text = "Calibration", .AttachedControl = Me.TabControlPanel2}
        Me.TabControlPanel2.TabItem = Me.TAB_CAL
        Me.TabControlPanel13 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel13"}
        Me.TAB_TX = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_TX", .Text = "TX", .AttachedControl = Me.TabControlPanel13}
        Me.TabControlPanel13.TabItem = Me.TAB_TX
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel6"}
        Me.TAB_MEA = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_MEA", .Text = "Measurement", .AttachedControl = Me.TabControlPanel6}
        Me.TabControlPanel6.TabItem = Me.TAB_MEA
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel3"}
        Me.TAB_GATES = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_GATES", .Text = "Gates", .AttachedControl = Me.TabControlPanel3}
        Me.TabControlPanel3.TabItem = Me.TAB_GATES
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel5"}
        Me.TAB_AVG = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_AVG", .Text = "AVG", .AttachedControl = Me.TabControlPanel5}
        Me.TabControlPanel5.TabItem = Me.TAB_AVG
        Me.TabControlPanel14 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel14"}
        Me.TAB_DAC = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_DAC", .Text = "DAC", .AttachedControl = Me.TabControlPanel14}
        Me.TabControlPanel14.TabItem = Me.TAB_DAC
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel7"}
        Me.TAB_AWS = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_AWS", .Text = "AWS", .AttachedControl = Me.TabControlPanel7}
        Me.TabControlPanel7.TabItem = Me.TAB_AWS
        Me.TabControlPanel11 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel11"}
        Me.TAB_TCG = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_TCG", .Text = "TCG", .AttachedControl = Me.TabControlPanel11}
        Me.TabControlPanel11.TabItem = Me.TAB_TCG
        Me.TabControlPanel8 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel8"}
        Me.TAB_AGC = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_AGC", .Text = "AGC", .AttachedControl = Me.TabControlPanel8}
        Me.TabControlPanel8.TabItem = Me.TAB_AGC
        Me.TabControlPanel9 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel9"}
        Me.TAB_UTLS = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_UTLS", .Text = "Utilities", .AttachedControl = Me.TabControlPanel9}
        Me.TabControlPanel9.TabItem = Me.TAB_UTLS
        Me.TabControlPanel10 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel10"}
        Me.TAB_BEA = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_BEA", .Text = "BEA", .AttachedControl = Me.TabControlPanel10}
        Me.TabControlPanel10.TabItem = Me.TAB_BEA
        Me.TabControlPanel12 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel12"}
        Me.TAB_API = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_API", .Text = "API", .AttachedControl = Me.TabControlPanel12}
        Me.TabControlPanel12.TabItem = Me.TAB_API
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel With {.Name = "TabControlPanel4"}
        Me.TAB_PANELCAL = New DevComponents.DotNetBar.TabItem(Me.components) With {.Name = "TAB_PANELCAL", .Text = "Panel", .AttachedControl = Me.TabControlPanel4}
        Me.TabControlPanel4.TabItem = Me.TAB_PANELCAL
        Me.TabControlPanel2.Controls.Add(Me.CAL_GroupBox)
        Me.TabControlPanel13.Controls.Add(Me.GroupBox3)
        Me.TabControlPanel6.Controls.Add(Me.GroupBox7)
        Me.TabControlPanel3.Controls.Add(Me.GrpBox_Gate1)
        Me.TabControlPanel3.Controls.Add(Me.GrpBox_Gate2)
        Me.TabControlPanel3.Controls.Add(Me.GrpBox_GateIFT)
        Me.TabControlPanel5.Controls.Add(Me.GroupBox11)
        Me.TabControlPanel14.Controls.Add(Me.Grp_DAC)
        Me.TabControlPanel7.Controls.Add(Me.Grp_AWS)
        Me.TabControlPanel11.Controls.Add(Me.GroupBox10)
        Me.TabControlPanel8.Controls.Add(Me.GroupBox12)
        Me.TabControlPanel9.Controls.Add(Me.GroupBox9)
        Me.TabControlPanel9.Controls.Add(Me.GroupBox8)
        Me.TabControlPanel10.Controls.Add(Me.GroupBox13)
        Me.TabControlPanel12.Controls.Add(Me.API_GroupBox)
        Me.TabControlPanel4.Controls.Add(Me.Grp_CP_CalFigures)
        Me.TabControlPanel4.Controls.Add(Me.Grp_CP_TXFigures)
        Me.TabControlPanel4.Controls.Add(Me.Grp_CP_Measurement)
        Me.Tab_CalibrationData.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabControlPanel1, Me.TabControlPanel2, Me.TabControlPanel13, Me.TabControlPanel6, Me.TabControlPanel3, Me.TabControlPanel5, Me.TabControlPanel14, Me.TabControlPanel7, Me.TabControlPanel11, Me.TabControlPanel8, Me.TabControlPanel9, Me.TabControlPanel10, Me.TabControlPanel12, Me.TabControlPanel4})
        For Each Tab As DevComponents.DotNetBar.TabItem In New DevComponents.DotNetBar.TabItem() {Me.TAB_NOTES, Me.TAB_CAL, Me.TAB_TX, Me.TAB_MEA, Me.TAB_GATES, Me.TAB_AVG, Me.TAB_DAC, Me.TAB_AWS, Me.TAB_TCG, Me.TAB_AGC, Me.TAB_UTLS, Me.TAB_BEA, Me.TAB_API, Me.TAB_PANELCAL}
            Me.Tab_CalibrationData.Tabs.Add(Tab)
        Next
        Me.TAB_AGC.Visible = False
        Me.TAB_PANELCAL.Visible = False
        '
        'Notes tab
        '
        Me.Lbl_label = NewLabel("Lbl_label", "Label")
        Me.Lbl_Location = NewLabel("Lbl_Location", "Location")
        Me.Lbl_OperName = NewLabel("Lbl_OperName", "Operator")
        Me.Lbl_Probe = NewLabel("Lbl_Probe", "Probe")
        Me.Lbl_Notes = NewLabel("Lbl_Notes", "Notes")
        Me.Txt_Label = NewTextBox("Txt_Label", 80, 4)
        Me.Txt_Location = NewTextBox("Txt_Location", 80, 28)
        Me.Txt_OperName = NewTextBox("Txt_OperName", 80, 52)
        Me.Txt_Probe = NewTextBox("Txt_Probe", 80, 76)
        Me.Txt_Notes1 = NewTextBox("Txt_Notes1", 360, 4)
        Me.Txt_Notes2 = NewTextBox("Txt_Notes2", 360, 28)
        Me.Txt_Notes3 = NewTextBox("Txt_Notes3", 360, 52)
        Me.Lbl_label.Location = New System.Drawing.Point(6, 7)
        Me.Lbl_Location.Location = New System.Drawing.Point(6, 31)
        Me.Lbl_OperName.Location = New System.Drawing.Point(6, 55)
        Me.Lbl_Probe.Location = New System.Drawing.Point(6, 79)
        Me.Lbl_Notes.Location = New System.Drawing.Point(300, 7)
        Me.TabControlPanel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Lbl_label, Me.Lbl_Location, Me.Lbl_OperName, Me.Lbl_Probe,
            Me.Lbl_Notes, Me.Txt_Label, Me.Txt_Location, Me.Txt_OperName, Me.Txt_Probe, Me.Txt_Notes1, Me.Txt_Notes2, Me.Txt_Notes3})
        '
        'Viewports
        '
        Me.PictureBox1 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox1", .Location = New System.Drawing.Point(225, 0),
            .Size = New System.Drawing.Size(602, 472), .BackColor = System.Drawing.Color.Black}
        Me.Pic_ViewPort2 = New System.Windows.Forms.PictureBox With {.Name = "Pic_ViewPort2", .BackColor = System.Drawing.Color.Black, .Visible = False}
        Me.Pic_ViewPort3 = New System.Windows.Forms.PictureBox With {.Name = "Pic_ViewPort3", .BackColor = System.Drawing.Color.Black, .Visible = False}
        Me.Pic_ViewPort4 = New System.Windows.Forms.PictureBox With {.Name = "Pic_ViewPort4", .BackColor = System.Drawing.Color.Black, .Visible = False}
        Me.Pic_ViewPort5 = New System.Windows.Forms.PictureBox With {.Name = "Pic_ViewPort5", .BackColor = System.Drawing.Color.Black, .Visible = False}
        Me.Lbl_ActiveText = New System.Windows.Forms.Label With {.Name = "Lbl_ActiveText", .AutoSize = True, .Text = "Active",
            .BackColor = System.Drawing.Color.Yellow, .Visible = False}
        '
        'File trees
        '
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle With {.Name = "ElementStyle1"}
        Me.ElementStyle2 = New DevComponents.DotNetBar.ElementStyle With {.Name = "ElementStyle2"}
        Me.ElementStyle3 = New DevComponents.DotNetBar.ElementStyle With {.Name = "ElementStyle3"}
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector
        Me.NodeConnector2 = New DevComponents.AdvTree.NodeConnector
        Me.NodeConnector3 = New DevComponents.AdvTree.NodeConnector
        Me.Node1 = New DevComponents.AdvTree.Node With {.Name = "Node1", .Text = "Panels"}
        Me.Node2 = New DevComponents.AdvTree.Node With {.Name = "Node2", .Text = "No file loaded"}
        Me.ILT_Selected = New System.Windows.Forms.ImageList(Me.components)
        Me.Trv_Alogs = New DevComponents.AdvTree.AdvTree With {.Name = "Trv_Alogs", .Dock = System.Windows.Forms.DockStyle.Fill,
            .NodesConnector = Me.NodeConnector2, .NodeStyle = Me.ElementStyle2}
        Me.Atv_Panels = New DevComponents.AdvTree.AdvTree With {.Name = "Atv_Panels", .Dock = System.Windows.Forms.DockStyle.Fill,
            .NodesConnector = Me.NodeConnector1, .NodeStyle = Me.ElementStyle1}
        Me.Atv_Panels.Nodes.Add(Me.Node1)
        Me.Node1.Nodes.Add(Me.Node2)
        Me.Trv_BScans = New DevComponents.AdvTree.AdvTree With {.Name = "Trv_BScans", .Dock = System.Windows.Forms.DockStyle.Fill,
            .NodesConnector = Me.NodeConnector3, .NodeStyle = Me.ElementStyle3}
        Me.Btn_Alog_Panel = New DevComponents.DotNetBar.ButtonItem("Btn_Alog_Panel", "Files")
        Me.Btn_Panels_Panel = New DevComponents.DotNetBar.ButtonItem("Btn_Panels_Panel", "Panels")
        Me.PBtn_BScans = New DevComponents.DotNetBar.ButtonItem("PBtn_BScans", "B-scans") With {.Visible = False}
        Me.NVP_Alogs = New DevComponents.DotNetBar.NavigationPanePanel With {.Name = "NVP_Alogs", .ParentItem = Me.Btn_Alog_Panel}
        Me.NVP_Alogs.Controls.Add(Me.Trv_Alogs)
        Me.NVP_Panels = New DevComponents.DotNetBar.NavigationPanePanel With {.Name = "NVP_Panels", .ParentItem = Me.Btn_Panels_Panel}
        Me.NVP_Panels.Controls.Add(Me.Atv_Panels)
        Me.NVP_BScans = New DevComponents.DotNetBar.NavigationPanePanel With {.Name = "NVP_BScans", .ParentItem = Me.PBtn_BScans}
        Me.NVP_BScans.Controls.Add(Me.Trv_BScans)
        Me.NPl_DataSelect = New DevComponents.DotNetBar.NavigationPane With {.Name = "NPl_DataSelect",
            .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(220, 628)}
        Me.NPl_DataSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.NVP_Alogs, Me.NVP_Panels, Me.NVP_BScans})
        Me.NPl_DataSelect.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Btn_Alog_Panel, Me.Btn_Panels_Panel, Me.PBtn_BScans})
        Me.NPl_DataSelect.SelectItem(Me.Btn_Alog_Panel)
        '
        'Context menus
        '
        Me.CtxMenu_ClipboardAlog = New System.Windows.Forms.ToolStripMenuItem("Copy A-scan to clipboard") With {.Name = "CtxMenu_ClipboardAlog"}
        Me.Ctx_Clipboard = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "Ctx_Clipboard"}
        Me.Ctx_Clipboard.Items.Add(Me.CtxMenu_ClipboardAlog)
        Me.CtxMI_Delete = New System.Windows.Forms.ToolStripMenuItem("Unload file") With {.Name = "CtxMI_Delete"}
        Me.CtxItem_SavePlan = New System.Windows.Forms.ToolStripMenuItem("Save file") With {.Name = "CtxItem_SavePlan"}
        Me.Ctx_StoreDelete = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "Ctx_StoreDelete"}
        Me.Ctx_StoreDelete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxMI_Delete, Me.CtxItem_SavePlan})
        '
        'Pnl_Waveform
        '
        Me.Pnl_Waveform = New DevComponents.DotNetBar.PanelEx With {.Name = "Pnl_Waveform", .Location = New System.Drawing.Point(0, 0),
            .Size = New System.Drawing.Size(1000, 630)}
        Me.Pnl_Waveform.Controls.AddRange(New System.Windows.Forms.Control() {Me.Lbl_ActiveText, Me.NPl_DataSelect, Me.PictureBox1,
            Me.Pic_ViewPort2, Me.Pic_ViewPort3, Me.Pic_ViewPort4, Me.Pic_ViewPort5, Me.Tab_CalibrationData})
        '
        'Frm_Waveform
        '
        Me.AllowDrop = True
        Me.ClientSize = New System.Drawing.Size(1000, 630)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pnl_Waveform)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_Waveform"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Shared Function NewLabel(ByVal Name As String, ByVal Text As String) As System.Windows.Forms.Label
        Return New System.Windows.Forms.Label With {.Name = Name, .Text = Text, .AutoSize = True}
    End Function

    Private Shared Function NewTextBox(ByVal Name As String, ByVal X As Integer, ByVal Y As Integer) As System.Windows.Forms.TextBox
        Return New System.Windows.Forms.TextBox With {.Name = Name, .Location = New System.Drawing.Point(X, Y),
            .Size = New System.Drawing.Size(200, 20), .ReadOnly = True}
    End Function

    ''' <summary>Lays caption and value label pairs out in rows of 17 pixels, in Columns columns of five rows.</summary>
    Private Shared Sub PlaceRows(ByVal Group As System.Windows.Forms.Control, ByVal Columns As Integer, ByVal ParamArray Labels() As System.Windows.Forms.Label)
        Dim ColumnWidth As Integer = (Group.Width - 8) \ Columns
        For Pair As Integer = 0 To Labels.Length \ 2 - 1
            Dim X As Integer = 6 + (Pair \ 5) * ColumnWidth
            Dim Y As Integer = 16 + (Pair Mod 5) * 17
            Labels(2 * Pair).Location = New System.Drawing.Point(X, Y)
            Group.Controls.Add(Labels(2 * Pair))
            If Labels(2 * Pair + 1) IsNot Nothing Then
                Labels(2 * Pair + 1).Location = New System.Drawing.Point(X + ColumnWidth \ 2, Y)
                Group.Controls.Add(Labels(2 * Pair + 1))
            End If
        Next
    End Sub

End Class
