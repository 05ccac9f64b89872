Imports System.Reflection

''' <summary>
''' The instrument's records and the program's stores of them. Every setting is a SettingType:
''' Value is what the instrument holds (a code or a number, as text) and Tag the caption shown
''' beside it.
''' </summary>
Public Module DataStructures

#Region "Record types"

    Public Structure SettingType
        Dim Value As String
        Dim Tag As String
    End Structure

    Public Structure NotesType
        Dim Label As SettingType
        Dim Location As SettingType
        Dim Operator_Label As SettingType
        Dim Probe As SettingType
        Dim Notes As SettingType
    End Structure

    Public Structure CALType
        Dim Range As SettingType
        Dim Delay As SettingType
        Dim Velocity As SettingType
        Dim Zero As SettingType
        Dim Gain As SettingType
        Dim RefGain As SettingType
    End Structure

    Public Structure AMPType
        Dim Frequency As SettingType
        Dim FreqString As SettingType
        Dim Detector As SettingType
        Dim Contour As SettingType
        Dim Reject As SettingType
    End Structure

    Public Structure TXType
        Dim mode As SettingType
        Dim Width As SettingType
        Dim Volts As SettingType
        Dim Edge As SettingType
        Dim Damping As SettingType
        Dim PRFMax As SettingType
    End Structure

    Public Structure MEASType
        Dim mode As SettingType
        Dim Hud As SettingType
        Dim Hud2 As SettingType
        Dim Trigger As SettingType
        Dim CSurfaceMode As SettingType
        Dim TMin As SettingType
        Dim Blanking As SettingType
        Dim Angle As SettingType
        Dim Thick As SettingType
        Dim Offset As SettingType
        Dim Distance As SettingType
        Dim height As SettingType
    End Structure

    Public Structure GATEType
        Dim Start As SettingType
        Dim Width As SettingType
        Dim Level As SettingType
        Dim State As SettingType
    End Structure

    ''' <summary>Curve holds the curve's points as "x,y" pairs in screen percent, joined by ";".</summary>
    Public Structure DACType
        Dim mode As SettingType
        Dim CurveSelect As SettingType
        Dim Trigger As SettingType
        Dim Delay As SettingType
        Dim Range As SettingType
        Dim RefGain As SettingType
        Dim Curve As SettingType
    End Structure

    Public Structure AVGType
        Dim mode As SettingType
        Dim ERS As SettingType
        Dim HoleRef As SettingType
        Dim HoleType As SettingType
        Dim RefDis As SettingType
        Dim ProbeFreq As SettingType
        Dim MatdB As SettingType
        Dim testVelocity As SettingType
        Dim TLoss As SettingType
        Dim Trigger As SettingType
        Dim Curve As SettingType
    End Structure

    Public Structure AWSType
        Dim mode As SettingType
        Dim Reference As SettingType
        Dim IndLevel As SettingType
        Dim AttFactor As SettingType
        Dim IndRating As SettingType
    End Structure

    Public Structure AGCType
        Dim mode As SettingType
        Dim height As SettingType
    End Structure

    Public Structure TCGType
        Dim mode As SettingType
        Dim CurveSelect As SettingType
        Dim Delay As SettingType
        Dim Range As SettingType
        Dim TCGRefGain As SettingType
        Dim Curve As SettingType
    End Structure

    Public Structure VIDEOType
        Dim mode As SettingType
        Dim ScreenType As SettingType
        Dim Brightness As SettingType
        Dim Graticule As SettingType
        Dim Colour As SettingType
    End Structure

    Public Structure UTILSType
        Dim Units As SettingType
        Dim Click As SettingType
        Dim Smooth As SettingType
        Dim Alarm As SettingType
    End Structure

    Public Structure BEAType
        Dim mode As SettingType
        Dim StartPos As SettingType
        Dim Attenuation As SettingType
    End Structure

    Public Structure APIType
        Dim State As SettingType
        Dim KFactor As SettingType
        Dim DepthIndication As SettingType
        Dim DepthReference As SettingType
    End Structure

    ''' <summary>Samples as comma-separated text, 0 to 255 each.</summary>
    Public Structure WaveType
        Dim WaveData As String
    End Structure

    ''' <summary>A panel or an A-scan log (alog): its settings, notes and A-scan samples.</summary>
    Public Structure DFDType
        Dim IsValid As Boolean
        Dim Notes As NotesType
        Dim CAL As CALType
        Dim AMP As AMPType
        Dim TX As TXType
        Dim MEAS As MEASType
        Dim GATE() As GATEType
        Dim DAC As DACType
        Dim AVG As AVGType
        Dim AWS As AWSType
        Dim AGC As AGCType
        Dim TCG As TCGType
        Dim VIDEO As VIDEOType
        Dim UTILS As UTILSType
        Dim BEA As BEAType
        Dim API As APIType
        Dim AScanData As WaveType
    End Structure

    ''' <summary>A B-scan: its settings, notes and the samples of its scan.</summary>
    Public Structure T_BScanStore
        Dim IsValid As Boolean
        Dim Notes As NotesType
        Dim CAL As CALType
        Dim AMP As AMPType
        Dim TX As TXType
        Dim MEAS As MEASType
        Dim GATE() As GATEType
        Dim VIDEO As VIDEOType
        Dim UTILS As UTILSType
        Dim BScanData As WaveType
    End Structure

    ''' <summary>One data file's contents; slot 0 of PCDataFile is the instrument's current settings.</summary>
    Public Structure T_PCDataFile
        Dim IsLoaded As Boolean
        Dim Filename As String
        Dim Panels() As DFDType
        Dim Alogs() As DFDType
        Dim DFDBScan() As T_BScanStore
    End Structure

    Public Structure T_RefInfo
        Dim Modeltype As Integer
    End Structure

    ''' <summary>A thickness inspection plan's settings, as the plan wizard's pages hold them.</summary>
    Public Structure ISP_SettingsType
        Dim Location_ID As String
        Dim Location_Notes As String
        ''' <summary>0 is a 1D plan (one column), 1 a 2D plan.</summary>
        Dim GridMode As Integer
        Dim Rows As Integer
        Dim Columns As Integer
        Dim Sheets As Integer
        ''' <summary>0 moves along a row first, 1 down a column first.</summary>
        Dim IncrementMode As Integer
        ''' <summary>What each reading keeps: 0 thickness only, 1 with calibration, 2 with A-scan, 3 with B-scan.</summary>
        Dim StoreMode As Integer
        Dim AlarmsOn As Boolean
        Dim AlarmMin As Double
        Dim AlarmMax As Double
        ''' <summary>0 long press, 1 always ask.</summary>
        Dim NotesMode As Integer
        Dim PreviousReadings As Boolean
        Dim SequenceTest As Boolean
        ''' <summary>How many thickness measurements are taken at each location.</summary>
        Dim ThicknessMeasurements As Integer
        Dim Notes() As String
        Dim RowLabels() As String
        Dim ColumnLabels() As String
        Dim SheetNames() As String
    End Structure

    ''' <summary>A reading: its thickness (blank until taken) and, when stored with one, its A-scan samples.</summary>
    Public Structure T_Reading
        Dim Value As String
        Dim WaveData As String
    End Structure

    ''' <summary>
    ''' A plan with its readings. Readings and PreviousReadings have a row for each row of each
    ''' sheet (sheet * Rows + row) and in it a value for each column.
    ''' </summary>
    Public Structure T_InspectionPlan
        Dim IsValid As Boolean
        Dim ISP_Settings As ISP_SettingsType
        Dim Readings()() As T_Reading
        Dim PreviousReadings()() As String
    End Structure

    ''' <summary>The record kinds that SaveToTextFile writes.</summary>
    Public Enum SNames
        Panel = 0
        Alog = 1
    End Enum

#End Region

#Region "Globals"

    Public Const MaxNumberofDFDFiles As Integer = 4
    Public Const MaxPanels As Integer = 100
    Public Const MaxAlogs As Integer = 800
    Public Const MaxBScans As Integer = 100
    Public Const MaxInspectionPlans As Integer = 100

    Public PCDataFile(MaxNumberofDFDFiles) As T_PCDataFile
    Public Alogs() As DFDType
    Public Panels() As DFDType
    Public DFD() As DFDType
    Public DFDBScan() As T_BScanStore
    Public ReportData As DFDType
    Public Ref_Info_DFD As T_RefInfo
    Public InspectionPlans() As T_InspectionPlan

    ''' <summary>A record holding every caption (Tag) and no values; blank records are copies of it.</summary>
    Private UnitNames As DFDType
    Private BScanUnitNames As T_BScanStore

    Public Function GetMaxInspectionPlans() As Integer
        Return MaxInspectionPlans
    End Function

#End Region

#Region "Start-up"

    ''' <summary>The caption of each setting, by its place in the record.</summary>
    Private ReadOnly Captions() As String = {
        "Notes.Label=Label", "Notes.Location=Location", "Notes.Operator_Label=Operator", "Notes.Probe=Probe", "Notes.Notes=Notes",
        "CAL.Range=Range", "CAL.Delay=Delay", "CAL.Velocity=Velocity", "CAL.Zero=Zero", "CAL.Gain=Gain", "CAL.RefGain=Ref Gain",
        "AMP.Frequency=Frequency", "AMP.FreqString=Frequency", "AMP.Detector=Detector", "AMP.Contour=Contour", "AMP.Reject=Reject",
        "TX.mode=Type", "TX.Width=TX Width", "TX.Volts=Volts", "TX.Edge=Edge", "TX.Damping=Damping", "TX.PRFMax=PRF Max",
        "MEAS.mode=Mode", "MEAS.Hud=HUD", "MEAS.Hud2=HUD", "MEAS.Trigger=Trigger", "MEAS.CSurfaceMode=Surface", "MEAS.TMin=T Min",
        "MEAS.Blanking=Blanking", "MEAS.Angle=Angle", "MEAS.Thick=Thickness", "MEAS.Offset=X Offset", "MEAS.Distance=Distance",
        "MEAS.height=Height",
        "Start=Start", "Width=Width", "Level=Level", "State=State",
        "DAC.mode=DAC Mode", "DAC.CurveSelect=Curves", "DAC.Trigger=Trigger", "DAC.Delay=Delay", "DAC.Range=Range",
        "DAC.RefGain=Ref Gain", "DAC.Curve=DAC Curve",
        "AVG.mode=AVG Mode", "AVG.ERS=ERS", "AVG.HoleRef=Ref Size", "AVG.HoleType=Ref Type", "AVG.RefDis=Ref Point",
        "AVG.ProbeFreq=Frequency", "AVG.MatdB=Mat dB", "AVG.testVelocity=Test Velocity", "AVG.TLoss=T Loss",
        "AVG.Trigger=Trigger", "AVG.Curve=AVG Curve",
        "AWS.mode=AWS Mode", "AWS.Reference=Reference", "AWS.IndLevel=Ind Level", "AWS.AttFactor=Att Factor",
        "AWS.IndRating=Ind Rating",
        "AGC.mode=AGC Mode", "AGC.height=Height",
        "TCG.mode=TCG Mode", "TCG.CurveSelect=Curve", "TCG.Delay=Delay", "TCG.Range=Range", "TCG.TCGRefGain=Ref Gain",
        "TCG.Curve=TCG Curve",
        "VIDEO.mode=Screen", "VIDEO.ScreenType=Screen Type", "VIDEO.Brightness=Brightness", "VIDEO.Graticule=Graticule",
        "VIDEO.Colour=Colour",
        "UTILS.Units=Units", "UTILS.Click=Click", "UTILS.Smooth=Smooth", "UTILS.Alarm=Alarm",
        "BEA.mode=BEA Mode", "BEA.StartPos=Start Pos", "BEA.Attenuation=Attenuation",
        "API.State=API Mode", "API.KFactor=K Factor", "API.DepthIndication=Depth Ind", "API.DepthReference=Depth Ref"}

    ''' <summary>Builds the caption records: every setting's Tag from Captions, its Value blank.</summary>
    Public Sub Load_Unit_Names()
        Dim Names As New Dictionary(Of String, String)
        For Each Line As String In Captions
            Names(Line.Substring(0, Line.IndexOf("="c))) = Line.Substring(Line.IndexOf("="c) + 1)
        Next
        Dim Label As SettingMap = Function(Name As String, Setting As SettingType)
                                      Dim Key As String = If(Name.StartsWith("GATE("), Name.Substring(Name.IndexOf("."c) + 1), Name)
                                      Setting.Tag = If(Names.ContainsKey(Key), Names(Key), Key)
                                      Setting.Value = ""
                                      Return Setting
                                  End Function
        UnitNames = New DFDType
        UnitNames.GATE = New GATEType(2) {}
        UnitNames = CType(MapSettings(UnitNames, Label), DFDType)
        BScanUnitNames = New T_BScanStore
        BScanUnitNames.GATE = New GATEType(2) {}
        BScanUnitNames = CType(MapSettings(BScanUnitNames, Label), T_BScanStore)
    End Sub

    ''' <summary>Sizes the instrument stores and fills them with blank records.</summary>
    Public Sub redimention_arrays()
        Alogs = BlankRecords(MaxAlogs)
        Panels = BlankRecords(MaxPanels)
        DFD = BlankRecords(MaxAlogs)
        DFDBScan = BlankBScans(MaxBScans)
        InitialiseDFDTypeStruct(ReportData)
    End Sub

    ''' <summary>Empties every file slot.</summary>
    Public Sub ReInitialise_PCData()
        For Slot As Integer = 0 To MaxNumberofDFDFiles
            PCDataFile(Slot).IsLoaded = False
            PCDataFile(Slot).Filename = ""
            ReInitialise_PCDataFileStruct(Slot, 4)
        Next
    End Sub

    ''' <summary>Blanks a slot's panels (1), alogs (2), B-scans (3) or all of them (4).</summary>
    Public Sub ReInitialise_PCDataFileStruct(ByVal Slot As Integer, ByVal What As Integer)
        If What = 1 Or What = 4 Then PCDataFile(Slot).Panels = BlankRecords(MaxPanels)
        If What = 2 Or What = 4 Then PCDataFile(Slot).Alogs = BlankRecords(MaxAlogs)
        If What = 3 Or What = 4 Then PCDataFile(Slot).DFDBScan = BlankBScans(MaxBScans)
    End Sub

    Public Sub Redimention_InspectionPlans()
        ReDim InspectionPlans(MaxInspectionPlans)
    End Sub

    Private Function BlankRecords(ByVal Upper As Integer) As DFDType()
        Dim Records(Upper) As DFDType
        For Index As Integer = 0 To Upper
            InitialiseDFDTypeStruct(Records(Index))
        Next
        Return Records
    End Function

    Private Function BlankBScans(ByVal Upper As Integer) As T_BScanStore()
        Dim Records(Upper) As T_BScanStore
        For Index As Integer = 0 To Upper
            Records(Index) = BlankBScan()
        Next
        Return Records
    End Function

    ''' <summary>A blank, invalid B-scan carrying every caption.</summary>
    Public Function BlankBScan() As T_BScanStore
        Dim Record As T_BScanStore = BScanUnitNames
        Record.GATE = CType(BScanUnitNames.GATE.Clone(), GATEType())
        Return Record
    End Function

#End Region

#Region "Record helpers"

    ''' <summary>Makes Record a blank, invalid record carrying every caption.</summary>
    Public Sub InitialiseDFDTypeStruct(ByRef Record As DFDType)
        Record = Copy_DFDType_Structure(UnitNames)
    End Sub

    ''' <summary>Blanks every value of Record and marks it invalid; the captions stay.</summary>
    Public Sub ClearPanel(ByRef Record As DFDType)
        Record = CType(MapSettings(Copy_DFDType_Structure(Record), Function(Name As String, Setting As SettingType)
                                                                          Setting.Value = ""
                                                                          Return Setting
                                                                      End Function), DFDType)
        Record.IsValid = False
        Record.AScanData.WaveData = ""
    End Sub

    ''' <summary>A copy of Source that shares no array with it.</summary>
    Public Function Copy_DFDType_Structure(ByVal Source As DFDType) As DFDType
        Dim Copy As DFDType = Source
        If Source.GATE IsNot Nothing Then Copy.GATE = CType(Source.GATE.Clone(), GATEType())
        Return Copy
    End Function

    ''' <summary>
    ''' The text of a code: Table(Code) when Code is a whole number inside the table, else the code
    ''' itself. For example IsTextNumeric({"Off", "On"}, "1") is "On" and a code of "N/A" stays "N/A".
    ''' </summary>
    Public Function IsTextNumeric(ByVal Table() As String, ByVal Code As String) As String
        If DigitQ(Code) AndAlso CInt(Code) <= Table.GetUpperBound(0) Then
            Return Table(CInt(Code))
        End If
        Return Code
    End Function

    ''' <summary>True when Text is made of digits only (and is not empty).</summary>
    Public Function DigitQ(ByVal Text As String) As Boolean
        If String.IsNullOrEmpty(Text) Then Return False
        For Each C As Char In Text
            If Not Char.IsDigit(C) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Sets the record's gain to its reference gain when the gain is blank, as the instrument shows
    ''' the reference gain while no extra gain is added.
    ''' </summary>
    Public Sub gauto(ByRef Record As DFDType)
        If Record.CAL.Gain.Value = "" Then Record.CAL.Gain.Value = Record.CAL.RefGain.Value
    End Sub

#End Region

#Region "Walking a record"

    Public Delegate Function SettingMap(ByVal Name As String, ByVal Setting As SettingType) As SettingType

    ''' <summary>
    ''' Calls Map on every setting of a record (a DFDType or T_BScanStore, or a section of one) in
    ''' declaration order, with its name such as "CAL.Range" or "GATE(1).Start", and stores what it
    ''' returns. Returns the changed record.
    ''' </summary>
    Public Function MapSettings(ByVal Record As ValueType, ByVal Map As SettingMap, Optional ByVal Prefix As String = "") As ValueType
        ' Record is typed ValueType, not Object, so that passing it on does not copy the boxed
        ' record and SetValue changes the record that is returned.
        For Each Field As FieldInfo In Record.GetType().GetFields()
            Dim Name As String = Prefix & Field.Name
            If Field.FieldType Is GetType(SettingType) Then
                Field.SetValue(Record, Map(Name, CType(Field.GetValue(Record), SettingType)))
            ElseIf Field.FieldType.IsArray AndAlso Field.FieldType.GetElementType().IsValueType Then
                Dim Items As Array = CType(Field.GetValue(Record), Array)
                If Items IsNot Nothing Then
                    For Index As Integer = 0 To Items.Length - 1
                        Items.SetValue(MapSettings(CType(Items.GetValue(Index), ValueType), Map, Name & "(" & Index & ")."), Index)
                    Next
                End If
            ElseIf Field.FieldType.IsValueType AndAlso Not Field.FieldType.IsPrimitive Then
                Field.SetValue(Record, MapSettings(CType(Field.GetValue(Record), ValueType), Map, Name & "."))
            End If
        Next
        Return Record
    End Function

#End Region

End Module
