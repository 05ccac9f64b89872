Imports System.Globalization
Imports SpreadsheetGear

''' <summary>
''' The inspection data view: a plan's readings laid out in its rows and columns with its labels,
''' one sheet at a time, either as taken or coloured by the view type, or as a map of the loss
''' against the previous readings (BLN map); or the plan as its workbook. It shows a copy of a plan
''' of InspectionPlans, which Export_to_InspectionPlan writes back.
''' </summary>
Public Class Frm_AdvThicknessDataView

    ''' <summary>What the grid shows in its cells.</summary>
    Private Enum GridContent
        Readings
        Loss
    End Enum

    ''' <summary>Bands of the range view, from RangeLowest (lowest reading of the sheet) to RangeHighest.</summary>
    Private Const RangeBands As Integer = 5
    Private Shared ReadOnly RangeLowest As Color = Color.FromArgb(255, 96, 96)
    Private Shared ReadOnly RangeHighest As Color = Color.FromArgb(112, 208, 112)
    ''' <summary>Bands of the BLN map: no loss, then each LossBandPercent of the previous reading lost, the last open-ended.</summary>
    Private Const LossBands As Integer = 4
    Private Const LossBandPercent As Double = 10
    Private Shared ReadOnly NoLoss As Color = Color.FromArgb(160, 224, 160)
    Private Shared ReadOnly MostLoss As Color = Color.FromArgb(240, 64, 64)
    ''' <summary>The min/max view's colours for readings below AlarmMin and above AlarmMax.</summary>
    Private Shared ReadOnly BelowAlarm As Color = Color.FromArgb(255, 112, 112)
    Private Shared ReadOnly AboveAlarm As Color = Color.FromArgb(112, 160, 255)

    Private Shared ReadOnly NoCell As New Point(-1, -1)

    ''' <summary>The plan shown, a copy of InspectionPlans(ShownPlanIndex) with the readings shown.</summary>
    Private ShownPlan As T_InspectionPlan
    ''' <summary>The plan of InspectionPlans the shown readings came from; -1 while none is shown.</summary>
    Private ShownPlanIndex As Integer = -1
    ''' <summary>0 scan, 1 min/max, 2 range.</summary>
    Private ViewType As Integer
    Private Content As GridContent = GridContent.Readings
    ''' <summary>The grid cell (X column, Y row) last under the pointer, whose A-scan WaveThumb shows.</summary>
    Private PointedCell As Point = NoCell

    Public Sub New()
        InitializeComponent()
        Grd_DataView.Styles.Add("Low").BackColor = BelowAlarm
        Grd_DataView.Styles.Add("High").BackColor = AboveAlarm
        For Band As Integer = 0 To RangeBands - 1
            Grd_DataView.Styles.Add("Range" & Band).BackColor = Blend(RangeLowest, RangeHighest, Band, RangeBands)
        Next
        For Band As Integer = 0 To LossBands - 1
            Grd_DataView.Styles.Add("Loss" & Band).BackColor = Blend(NoLoss, MostLoss, Band, LossBands)
        Next
    End Sub

#Region "Showing a plan"

    ''' <summary>Shows the readings of InspectionPlans(PlanIndex), its first sheet, and sets the ribbon for a shown plan.</summary>
    Public Sub Switch_to_Inspection_Plan(ByVal PlanIndex As Integer)
        If PlanIndex < 0 OrElse PlanIndex > GetMaxInspectionPlans() OrElse Not InspectionPlans(PlanIndex).IsValid Then
            MsgBox(My.Resources.RS_No_Plan, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ShownPlanIndex = PlanIndex
        ShownPlan = Frm_InspectionPlan.WithReadings(InspectionPlans(PlanIndex))
        With ShownPlan.ISP_Settings
            Lbl_PlanName.Text = If(.Location_ID <> "", .Location_ID, My.Resources.RS_Plan & " " & PlanIndex)
            Cmb_Sheet.Items.Clear()
            For Sheet As Integer = 0 To Math.Max(.Sheets, 1) - 1
                Cmb_Sheet.Items.Add(If(.SheetNames IsNot Nothing AndAlso Sheet < .SheetNames.Length, .SheetNames(Sheet), "Sheet " & Sheet + 1))
            Next
            Lbl_Sheet.Visible = .Sheets > 1
            Cmb_Sheet.Visible = .Sheets > 1
        End With
        Content = GridContent.Readings
        Cmb_Sheet.SelectedIndex = 0
        Display_DataView()
        Frm_MainContainer.Loaded_New_IP(ShownPlan.ISP_Settings.AlarmsOn)
        Frm_MainContainer.SetButtonState(Frm_MainContainer.Btn_SaveFile_IPOnly, 2, True)
        Frm_MainContainer.Set_Btn_SaveFile_State(True)
        Frm_MainContainer.Set_Btn_ExportData_State(True)
        Frm_MainContainer.Set_Btn_SaveIPState(True)
    End Sub

    ''' <summary>Shows the readings in the grid, coloured by the view type.</summary>
    Public Sub Display_DataView()
        Content = GridContent.Readings
        ShowGrid()
    End Sub

    ''' <summary>
    ''' Sets how the readings are coloured: 0 scan (as taken, uncoloured), 1 min/max (below the
    ''' plan's AlarmMin and above its AlarmMax, each its own colour), 2 range (every reading in a
    ''' band from the lowest to the highest reading of the sheet).
    ''' </summary>
    Public Sub ChangeViewType(ByVal ViewType As Integer)
        Me.ViewType = ViewType
        If Grd_DataView.Visible AndAlso Content = GridContent.Readings Then FillGrid()
    End Sub

    ''' <summary>Shows the BLN map: the loss of each reading from its previous reading, coloured in bands.</summary>
    Public Sub MapFBLType()
        Content = GridContent.Loss
        ShowGrid()
    End Sub

    ''' <summary>Shows the plan as its workbook, or hides it again for the grid.</summary>
    Public Sub ToggleExcelView()
        If WBkView_Plan.Visible Then
            ShowGrid()
        ElseIf ShownPlanIndex >= 0 Then
            ShowWorkbook(Frm_InspectionPlan.PlanWorkbook(ShownPlan))
        End If
    End Sub

    Private Sub ShowGrid()
        WBkView_Plan.Visible = False
        Grd_DataView.Visible = True
        FillGrid()
        Frm_MainContainer.Set_Btn_HidePlan_State(False)
    End Sub

    ''' <summary>Shows Book, on the sheet the grid shows, in place of the grid.</summary>
    Private Sub ShowWorkbook(ByVal Book As IWorkbook)
        HideWave()
        Book.Worksheets(SelectedSheet()).Select()
        WBkView_Plan.ActiveWorkbook = Book
        Grd_DataView.Visible = False
        WBkView_Plan.Visible = True
        Frm_MainContainer.Set_Btn_HidePlan_State(True)
    End Sub

    Private Sub Cmb_Sheet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Sheet.SelectedIndexChanged
        If Grd_DataView.Visible Then FillGrid()
    End Sub

    Private Function SelectedSheet() As Integer
        Return Math.Max(Cmb_Sheet.SelectedIndex, 0)
    End Function

    ''' <summary>Lays the selected sheet of the shown plan out in the grid: its labels, and its readings or losses with their colours.</summary>
    Private Sub FillGrid()
        HideWave()
        If ShownPlanIndex < 0 Then
            Grd_DataView.Rows.Count = 1
            Exit Sub
        End If
        With ShownPlan.ISP_Settings
            Dim First As Integer = SelectedSheet() * .Rows
            Dim Taken As List(Of Double) = Enumerable.Range(First, .Rows).SelectMany(Function(Row) ShownPlan.Readings(Row)).
                Select(Function(Reading) Thickness(Reading.Value)).Where(Function(Value) Value.HasValue).Select(Function(Value) Value.Value).ToList()
            Dim Lowest As Double = If(Taken.Count > 0, Taken.Min(), 0)
            Dim Highest As Double = If(Taken.Count > 0, Taken.Max(), 0)
            Grd_DataView.Cols.Count = .Columns + 1
            Grd_DataView.Rows.Count = .Rows + 1
            For Col As Integer = 0 To .Columns - 1
                Grd_DataView(0, Col + 1) = If(.ColumnLabels IsNot Nothing AndAlso Col < .ColumnLabels.Length, .ColumnLabels(Col), Frm_InspectionPlan.ColumnLetter(Col))
            Next
            For Row As Integer = 0 To .Rows - 1
                Grd_DataView(Row + 1, 0) = If(.RowLabels IsNot Nothing AndAlso Row < .RowLabels.Length, .RowLabels(Row), CStr(Row + 1))
                For Col As Integer = 0 To .Columns - 1
                    Dim Reading As Double? = Thickness(ShownPlan.Readings(First + Row)(Col).Value)
                    Dim Style As String = ""
                    If Content = GridContent.Loss Then
                        Dim Baseline As Double? = Thickness(ShownPlan.PreviousReadings(First + Row)(Col))
                        Dim Both As Boolean = Reading.HasValue AndAlso Baseline.HasValue
                        Grd_DataView(Row + 1, Col + 1) = If(Both, Math.Round(Baseline.Value - Reading.Value, 3).ToString(CultureInfo.InvariantCulture), "")
                        If Both Then Style = "Loss" & LossBand(Baseline.Value, Reading.Value)
                    Else
                        Grd_DataView(Row + 1, Col + 1) = ShownPlan.Readings(First + Row)(Col).Value
                        If Reading.HasValue Then Style = ReadingStyle(Reading.Value, Lowest, Highest)
                    End If
                    Grd_DataView.SetCellStyle(Row + 1, Col + 1, If(Style = "", Nothing, Grd_DataView.Styles(Style)))
                Next
            Next
        End With
        Grd_DataView.AutoSizeCols()
    End Sub

    ''' <summary>The style of a reading in the view type, "" for none.</summary>
    Private Function ReadingStyle(ByVal Reading As Double, ByVal Lowest As Double, ByVal Highest As Double) As String
        With ShownPlan.ISP_Settings
            If ViewType = 1 AndAlso .AlarmsOn Then
                If Reading < .AlarmMin Then Return "Low"
                If Reading > .AlarmMax Then Return "High"
            ElseIf ViewType = 2 Then
                If Highest <= Lowest Then Return "Range0"
                Return "Range" & Math.Min(RangeBands - 1, CInt(Math.Floor((Reading - Lowest) / (Highest - Lowest) * RangeBands)))
            End If
        End With
        Return ""
    End Function

    ''' <summary>The BLN band of a reading: 0 with no loss from its baseline, then one band for each LossBandPercent lost.</summary>
    Private Shared Function LossBand(ByVal Baseline As Double, ByVal Reading As Double) As Integer
        If Reading >= Baseline OrElse Baseline <= 0 Then Return 0
        Return Math.Min(LossBands - 1, CInt(Math.Ceiling((Baseline - Reading) / Baseline * 100 / LossBandPercent)))
    End Function

    ''' <summary>The colour Band steps of Count from From to ToColour.</summary>
    Private Shared Function Blend(ByVal From As Color, ByVal ToColour As Color, ByVal Band As Integer, ByVal Count As Integer) As Color
        Dim Part As Double = Band / Math.Max(Count - 1, 1)
        Return Color.FromArgb(CInt(From.R + (CInt(ToColour.R) - From.R) * Part), CInt(From.G + (CInt(ToColour.G) - From.G) * Part),
                              CInt(From.B + (CInt(ToColour.B) - From.B) * Part))
    End Function

    ''' <summary>A reading as a number, Nothing when it is blank or not a number.</summary>
    Friend Shared Function Thickness(ByVal Reading As String) As Double?
        Dim Value As Double
        If Double.TryParse(If(Reading, "").Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, Value) Then Return Value
        Return Nothing
    End Function

    ''' <summary>True when a plan is shown; else says to select one.</summary>
    Private Function PlanShown() As Boolean
        If ShownPlanIndex < 0 Then MsgBox(My.Resources.RS_No_Plan, MsgBoxStyle.Exclamation)
        Return ShownPlanIndex >= 0
    End Function

#End Region

#Region "A-scans"

    ''' <summary>Shows the A-scan of the reading under the pointer in WaveThumb, and hides it over a reading without one.</summary>
    Private Sub Grd_DataView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd_DataView.MouseMove
        Dim Cell As New Point(Grd_DataView.MouseCol, Grd_DataView.MouseRow)
        If Cell = PointedCell Then Exit Sub
        PointedCell = Cell
        Dim Wave As String = WaveAt(Cell.Y, Cell.X)
        If Wave = "" Then
            WaveThumb.CloseScreen()
        Else
            ' Beside the pointer rather than under it, so that the grid keeps the pointer.
            WaveThumb.ShowScreen(Wave.Split(","c).Select(Function(Sample) Val(Sample)).ToArray(), MousePosition + New Size(16, 16))
        End If
    End Sub

    Private Sub Grd_DataView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_DataView.MouseLeave
        HideWave()
    End Sub

    Private Sub HideWave()
        PointedCell = NoCell
        WaveThumb.CloseScreen()
    End Sub

    ''' <summary>The A-scan samples of the reading at a grid row and column of the selected sheet, "" when it has none.</summary>
    Private Function WaveAt(ByVal GridRow As Integer, ByVal GridCol As Integer) As String
        If ShownPlanIndex < 0 Then Return ""
        With ShownPlan.ISP_Settings
            If GridRow < 1 OrElse GridRow > .Rows OrElse GridCol < 1 OrElse GridCol > .Columns Then Return ""
            Return If(ShownPlan.Readings(SelectedSheet() * .Rows + GridRow - 1)(GridCol - 1).WaveData, "").Trim()
        End With
    End Function

#End Region

#Region "Files"

    ''' <summary>Opens a plan collection file of a plan with its readings, adds its plans to InspectionPlans and the plan list, and shows the first.</summary>
    Public Sub Open_InspectionData()
        If Dlg_OpenData.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Plans() As T_InspectionPlan = Nothing
        Try
            Plans = Frm_InspectionPlan.ReadPlanCollection(Dlg_OpenData.FileName)
        Catch
            Plans = Nothing
        End Try
        If Plans Is Nothing OrElse Plans.Length = 0 Then
            MsgBox(My.Resources.RS_FileFormateWarning & " " & Dlg_OpenData.FileName, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Shown As Integer = -1
        For Each Plan As T_InspectionPlan In Plans
            Dim Index As Integer = Frm_InspectionPlan.AddPlan(Plan)
            If Shown < 0 Then Shown = Index
        Next
        If Shown < 0 Then Exit Sub
        Frm_MainContainer.Cmb_InspectionPlans_Clear()
        For Index As Integer = 0 To GetMaxInspectionPlans()
            If InspectionPlans(Index).IsValid Then
                Frm_MainContainer.Cmb_InspectionPlans_AddItem(Index)
                If Index = Shown Then Frm_MainContainer.Cmb_InspectionPlans.SelectedIndex = Frm_MainContainer.Cmb_InspectionPlans.Items.Count - 1
            End If
        Next
        Switch_to_Inspection_Plan(Shown)
    End Sub

    ''' <summary>Saves the shown plan with its readings as a plan collection file holding that one plan.</summary>
    Public Sub Save_InspectionData()
        If Not PlanShown() OrElse Dlg_SaveData.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Plan As T_InspectionPlan = ShownPlan
        Plan.IsValid = True
        Frm_InspectionPlan.WritePlanCollection(Dlg_SaveData.FileName, New T_InspectionPlan() {Plan})
    End Sub

    ''' <summary>Writes the shown readings back into the plan of InspectionPlans they came from.</summary>
    Public Sub Export_to_InspectionPlan()
        If Not PlanShown() Then Exit Sub
        Dim Target As ISP_SettingsType = InspectionPlans(ShownPlanIndex).ISP_Settings
        With ShownPlan.ISP_Settings
            If Not InspectionPlans(ShownPlanIndex).IsValid OrElse Target.Location_ID <> .Location_ID OrElse Target.Rows <> .Rows OrElse
                Target.Columns <> .Columns OrElse Target.Sheets <> .Sheets Then
                MsgBox(My.Resources.RS_PlanNotLoaded, MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End With
        InspectionPlans(ShownPlanIndex).Readings = Frm_InspectionPlan.WithReadings(ShownPlan).Readings
        Frm_InspectionPlan.Refresh_PlanList()
    End Sub

    ''' <summary>Saves the shown plan with its readings as a new workbook, laid out as the plan screen's workbooks, and shows it.</summary>
    Public Sub Export_To_Fresh_Excel()
        If Not PlanShown() OrElse Dlg_SaveWorkbook.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Book As IWorkbook = Frm_InspectionPlan.PlanWorkbook(ShownPlan)
        Book.SaveAs(Dlg_SaveWorkbook.FileName, FileFormat.OpenXMLWorkbook)
        ShowWorkbook(Book)
    End Sub

    ''' <summary>Writes the readings taken into the grid cells of a chosen plan workbook, each sheet of the plan into its sheet, and saves it.</summary>
    Public Sub Save_Merge_ExcelFile()
        If Not PlanShown() OrElse Dlg_OpenWorkbook.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim FileName As String = Dlg_OpenWorkbook.FileName
        Dim Book As IWorkbook
        Try
            Book = Factory.GetWorkbook(FileName)
        Catch
            MsgBox(My.Resources.RS_FileFormateWarning & " " & FileName, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        With ShownPlan.ISP_Settings
            Dim Heading As IRange = Book.Worksheets(0).Cells
            If Heading(1, 0).Text <> My.Resources.RS_WorkSheetVersionHeading OrElse Heading(1, 1).Text <> My.Resources.RS_WorksheetVersion OrElse
                Book.Worksheets.Count < Math.Max(.Sheets, 1) Then
                Book.Close()
                MsgBox(My.Resources.RS_WorkSheetWarning & " " & FileName, MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            For Sheet As Integer = 0 To Math.Max(.Sheets, 1) - 1
                Dim Cells As IRange = Book.Worksheets(Sheet).Cells
                For Row As Integer = 0 To .Rows - 1
                    For Col As Integer = 0 To .Columns - 1
                        Dim Reading As String = ShownPlan.Readings(Sheet * .Rows + Row)(Col).Value
                        If Reading <> "" Then Frm_InspectionPlan.ReadingCell(Cells, Row, Col).Value = Frm_InspectionPlan.ReadingCellValue(Reading)
                    Next
                Next
            Next
        End With
        Book.SaveAs(FileName, FileFormat.OpenXMLWorkbook)
        Book.Close()
    End Sub

#End Region

End Class
