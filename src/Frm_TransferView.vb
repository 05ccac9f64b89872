Imports DevComponents.AdvTree

''' <summary>
''' The transfer screen: the instrument's stores beside the PC's. View mode 1 shows the panels,
''' alogs and B-scans: the instrument's as last read (the globals Panels, Alogs and DFDBScan) and
''' the PC's in PCDataFile(0). View mode 2 shows the inspection plans: the instrument's as last
''' read and the PC's in InspectionPlans.
''' </summary>
Public Class Frm_TransferView
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lbl_DFD As System.Windows.Forms.Label
    Friend WithEvents Lbl_PC As System.Windows.Forms.Label
    Friend WithEvents Trv_DFD As DevComponents.AdvTree.AdvTree
    Friend WithEvents Trv_PC As DevComponents.AdvTree.AdvTree
    ''' <summary>The bar of Transfer_ProgressBar: one step a record.</summary>
    Friend WithEvents Prg_Transfer As System.Windows.Forms.ProgressBar

    Private TransferMode As Integer = 1
    ''' <summary>The instrument's inspection plans as last read.</summary>
    Private DFDPlans() As T_InspectionPlan = {}

    Public Sub New()
        Me.Lbl_DFD = New System.Windows.Forms.Label With {.Name = "Lbl_DFD", .Text = "Instrument",
            .Location = New System.Drawing.Point(20, 10), .AutoSize = True}
        Me.Lbl_PC = New System.Windows.Forms.Label With {.Name = "Lbl_PC", .Text = "PC",
            .Location = New System.Drawing.Point(510, 10), .AutoSize = True}
        Me.Trv_DFD = New DevComponents.AdvTree.AdvTree With {.Name = "Trv_DFD",
            .Location = New System.Drawing.Point(20, 35), .Size = New System.Drawing.Size(470, 510)}
        Me.Trv_PC = New DevComponents.AdvTree.AdvTree With {.Name = "Trv_PC",
            .Location = New System.Drawing.Point(510, 35), .Size = New System.Drawing.Size(470, 510)}
        Me.Prg_Transfer = New System.Windows.Forms.ProgressBar With {.Name = "Prg_Transfer",
            .Location = New System.Drawing.Point(20, 560), .Size = New System.Drawing.Size(960, 20)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Lbl_DFD, Me.Lbl_PC, Me.Trv_DFD, Me.Trv_PC, Me.Prg_Transfer})
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_TransferView"
        Me.ShowInTaskbar = False
    End Sub

    ''' <summary>1 shows the waveform stores, 2 the inspection plans; both trees are redrawn.</summary>
    Public Sub SetTransferViewMode(ByVal Mode As Integer)
        TransferMode = Mode
        Refresh_DFDTreeView()
        Refresh_PCTreeView()
    End Sub

    Public Function Get_Current_TransferMode() As Integer
        Return TransferMode
    End Function

    ''' <summary>
    ''' Reads every store of the instrument: in mode 1 its panels, alogs and B-scans into Panels,
    ''' Alogs and DFDBScan and into PCDataFile(0) (named "Quick download"); in mode 2 its plans,
    ''' each into the first plan of InspectionPlans that is not valid.
    ''' </summary>
    Public Sub QuickDownload()
        Dim Counts() As String

        If Not Frm_MainContainer.Get_DFDConnected_State() Then
            MsgBox(My.Resources.RS_Disconnect, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The reply is the numbers of panels, alogs, B-scans and plans, such as "2,3,2,0".
        Counts = write_com("CNT", "", False, False, 0, False, vbCr).Split(","c)
        If Counts.Length <> 4 OrElse Not Counts.All(Function(Count) DigitQ(Count)) Then
            MsgBox(My.Resources.RS_CommError, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim PanelCount As Integer = Math.Min(CInt(Counts(0)), MaxPanels)
        Dim AlogCount As Integer = Math.Min(CInt(Counts(1)), MaxAlogs)
        Dim BScanCount As Integer = Math.Min(CInt(Counts(2)), MaxBScans)
        If (TransferMode = 1 AndAlso PanelCount + AlogCount + BScanCount = 0) OrElse (TransferMode = 2 AndAlso CInt(Counts(3)) = 0) Then
            MsgBox(My.Resources.RS_DFDEmpty, MsgBoxStyle.Information)
            Exit Sub
        End If

        Download_ProgressBar = Transfer_ProgressBar
        Download_ProgressBar.Maximum = If(TransferMode = 1, PanelCount + AlogCount + BScanCount, 1)
        Set_ProgressBar(0)
        Try
            If TransferMode = 1 Then
                Clear_DFDStores(1)
                Clear_DFDStores(2)
                Clear_DFDStores(3)
                ReInitialise_PCDataFileStruct(0, 4)
                PCDataFile(0).IsLoaded = True
                PCDataFile(0).Filename = "Quick download"
                For Index As Integer = 1 To PanelCount
                    Panels(Index) = RecordFromText(Download_Store("GPN", Index))
                    PCDataFile(0).Panels(Index) = Copy_DFDType_Structure(Panels(Index))
                Next
                Get_Alog(1, AlogCount, False)
                For Index As Integer = 1 To BScanCount
                    DFDBScan(Index) = BScanFromText(Download_Store("GBS", Index))
                    PCDataFile(0).DFDBScan(Index) = DFDBScan(Index)
                    PCDataFile(0).DFDBScan(Index).GATE = CType(DFDBScan(Index).GATE.Clone(), GATEType())
                Next
            Else
                Download_Plans()
            End If
        Catch
            MsgBox(My.Resources.RS_CommError, MsgBoxStyle.Exclamation)
        End Try
        Refresh_DFDTreeView()
        Refresh_PCTreeView()
    End Sub

    ''' <summary>Reads the instrument's plan collection (GIP) into DFDPlans and adds each plan to InspectionPlans and its list.</summary>
    Private Sub Download_Plans()
        Dim Reply As String = write_com("GIP", "", False, True, 0, False, vbCr)
        Dim Serializer As New Xml.Serialization.XmlSerializer(GetType(T_InspectionPlan()))

        DFDPlans = CType(Serializer.Deserialize(New IO.StringReader(Reply)), T_InspectionPlan())
        Set_ProgressBar(1)
        ' As "Open plans" does: sized readings, and a warning once the list is full.
        For Each Plan As T_InspectionPlan In DFDPlans
            If Frm_InspectionPlan.AddPlan(Plan) < 0 Then Exit For
        Next
    End Sub

    Public Sub ClearAll_DFDPanels()
        If Instrument_Command("DPA") Then Clear_DFDStores(1)
        Refresh_DFDTreeView()
    End Sub

    Public Sub ClearAll_DFDAlogs()
        If Instrument_Command("DAA") Then Clear_DFDStores(2)
        Refresh_DFDTreeView()
    End Sub

    Public Sub ClearAll_DFDBScans()
        If Instrument_Command("DBA") Then Clear_DFDStores(3)
        Refresh_DFDTreeView()
    End Sub

    Public Sub Clear_All_DFDPlans()
        If Instrument_Command("DIA") Then DFDPlans = New T_InspectionPlan() {}
        Refresh_DFDTreeView()
    End Sub

    ''' <summary>Sends a plain command to the instrument; True when it answers ACK, else a message says why not.</summary>
    Private Function Instrument_Command(ByVal Command As String) As Boolean
        If Not Frm_MainContainer.Get_DFDConnected_State() Then
            MsgBox(My.Resources.RS_Disconnect, MsgBoxStyle.Exclamation)
            Return False
        End If
        If write_com(Command, "", False, False, 0, False, vbCr) <> "ACK" Then
            MsgBox(My.Resources.RS_CommError, MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    ''' <summary>Blanks what is held of the instrument's panels (1), alogs (2) or B-scans (3).</summary>
    Private Sub Clear_DFDStores(ByVal What As Integer)
        If What = 1 Then
            For Index As Integer = 0 To Panels.GetUpperBound(0)
                InitialiseDFDTypeStruct(Panels(Index))
            Next
        ElseIf What = 2 Then
            For Index As Integer = 0 To Alogs.GetUpperBound(0)
                InitialiseDFDTypeStruct(Alogs(Index))
            Next
        Else
            For Index As Integer = 0 To DFDBScan.GetUpperBound(0)
                DFDBScan(Index) = BlankBScan()
            Next
        End If
    End Sub

    ''' <summary>Clears the PC's panels (1), alogs (2) or B-scans (3).</summary>
    Public Sub Clear_PC_Structure(ByVal What As Integer)
        ReInitialise_PCDataFileStruct(0, What)
        Refresh_PCTreeView()
    End Sub

    ''' <summary>Redraws the instrument's tree from what was last read of it.</summary>
    Public Sub Refresh_DFDTreeView()
        Trv_DFD.Nodes.Clear()
        If TransferMode = 1 Then
            Add_StoreNodes(Trv_DFD, Panels, Alogs, DFDBScan)
        Else
            Add_PlanNodes(Trv_DFD, DFDPlans)
        End If
    End Sub

    Public Sub Refresh_PCTreeView()
        Trv_PC.Nodes.Clear()
        If TransferMode = 1 Then
            Add_StoreNodes(Trv_PC, PCDataFile(0).Panels, PCDataFile(0).Alogs, PCDataFile(0).DFDBScan)
        Else
            Add_PlanNodes(Trv_PC, InspectionPlans)
        End If
    End Sub

    ''' <summary>A group each for the valid panels, alogs and B-scans (from index 1), such as "2 - Weld A2".</summary>
    Private Sub Add_StoreNodes(ByVal Tree As AdvTree, ByVal StorePanels() As DFDType, ByVal StoreAlogs() As DFDType, ByVal StoreBScans() As T_BScanStore)
        Add_Group(Tree, "Panels", Enumerable.Range(1, StorePanels.GetUpperBound(0)).Where(Function(Index) StorePanels(Index).IsValid).
                  Select(Function(Index) Record_Name(Index, StorePanels(Index).Notes, "Panel ")))
        Add_Group(Tree, "Alogs", Enumerable.Range(1, StoreAlogs.GetUpperBound(0)).Where(Function(Index) StoreAlogs(Index).IsValid).
                  Select(Function(Index) Record_Name(Index, StoreAlogs(Index).Notes, "Alog ")))
        Add_Group(Tree, "B-scans", Enumerable.Range(1, StoreBScans.GetUpperBound(0)).Where(Function(Index) StoreBScans(Index).IsValid).
                  Select(Function(Index) Record_Name(Index, StoreBScans(Index).Notes, "B-scan ")))
    End Sub

    ''' <summary>A group of the valid plans, each named by its location or as "Plan n".</summary>
    Private Sub Add_PlanNodes(ByVal Tree As AdvTree, ByVal Plans() As T_InspectionPlan)
        Add_Group(Tree, "Inspection plans", Enumerable.Range(0, Plans.Length).Where(Function(Index) Plans(Index).IsValid).
                  Select(Function(Index) If(String.IsNullOrEmpty(Plans(Index).ISP_Settings.Location_ID), "Plan " & Index,
                                            Plans(Index).ISP_Settings.Location_ID)))
    End Sub

    Private Function Record_Name(ByVal Index As Integer, ByVal Notes As NotesType, ByVal Kind As String) As String
        Dim Label As String = If(Notes.Label.Value, "").TrimStart(" "c)
        Return Index & " - " & If(Label <> "", Label, Kind & Index)
    End Function

    ''' <summary>Adds a node such as "Alogs (3)" with a node under it for each name.</summary>
    Private Sub Add_Group(ByVal Tree As AdvTree, ByVal Name As String, ByVal Names As IEnumerable(Of String))
        Dim Group As New Node With {.Text = Name & " (" & Names.Count() & ")"}
        For Each Item As String In Names
            Group.Nodes.Add(New Node With {.Text = Item}, eTreeAction.Code)
        Next
        Tree.Nodes.Add(Group)
        Group.Expanded = True
    End Sub

    ''' <summary>Mode 1 opens a .dfd or .dfl data file into PCDataFile(0); mode 2 opens a plan collection.</summary>
    Public Sub OpenDataFile()
        If TransferMode = 1 Then
            If Frm_MainContainer.FDlg_OpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If InStr(Frm_MainContainer.FDlg_OpenFile.FileName.ToLower, ".dfd") > 0 Or
                    InStr(Frm_MainContainer.FDlg_OpenFile.FileName.ToLower, ".dfl") > 0 Then
                    ReadDatafromFile(Frm_MainContainer.FDlg_OpenFile.FileName, 0)
                Else
                    MsgBox(My.Resources.RS_Unknown_File_Format, MsgBoxStyle.Exclamation)
                End If
            End If
        Else
            Frm_InspectionPlan.Open_InspectionData(1)
        End If
        Refresh_PCTreeView()
    End Sub

    Public Sub SaveInspectionPlans()
        Frm_InspectionPlan.Save_InspectionData(1)
    End Sub

End Class
