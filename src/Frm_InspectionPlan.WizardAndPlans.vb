Imports System.Globalization
Imports System.IO
Imports SpreadsheetGear

Partial Public Class Frm_InspectionPlan

    ''' <summary>The plan the wizard is building; Confirm_Inspection_Plan stores it.</summary>
    Private WizardPlan As T_InspectionPlan
    ''' <summary>The plan a recall loaded into the wizard, which confirming replaces; -1 for a new plan.</summary>
    Private RecalledPlan As Integer = -1
    ''' <summary>The plan last imported from a Lansara export, which Btn_ThicknessMEA_Set changes.</summary>
    Private ImportedPlan As Integer = -1

    Public Sub New()
        InitializeComponent()
        ' These fields are the texts that PlanWorkbook writes and that OpenExcelFile and the
        ' warnings compare against or show. They must be set before any workbook is built or read.
        WorksheetVersion = My.Resources.RS_WorksheetVersion
        WorkSheetVersionHeading = My.Resources.RS_WorkSheetVersionHeading
        InspectionPlanHeaderString = My.Resources.RS_InspectionPlanHeaderString
        SavePlanWarning = My.Resources.RS_SavePlanWarning
        FileFormateWarning = My.Resources.RS_FileFormateWarning
        WorkSheetWarning = My.Resources.RS_WorkSheetWarning
        ' The order of this array sets which note each box holds: Notes(0) is Txt_Note1 and
        ' Notes(14) is Txt_Note15. The notes page, a recall and OpenExcelFile all index the notes
        ' through it, and OpenExcelFile reads back CA_Notes.Length notes.
        CA_Notes = New DevComponents.DotNetBar.Controls.TextBoxX() {Txt_Note1, Txt_Note2, Txt_Note3, Txt_Note4, Txt_Note5, Txt_Note6,
            Txt_Note7, Txt_Note8, Txt_Note9, Txt_Note10, Txt_Note11, Txt_Note12, Txt_Note13, Txt_Note14, Txt_Note15}
        ' ClearSettings empties every box of CA_Notes, so it can only run after the array is
        ' filled.
        ClearSettings()
    End Sub

#Region "Wizard"

    ''' <summary>Starts the plan wizard on its settings page, with empty pages.</summary>
    Public Sub Create_New_IP()
        ' RecalledPlan goes back to -1 so that confirming stores the new plan in a free slot
        ' instead of over the plan last recalled. The settings page is shown without pushing
        ' history, because ClearSettings has just emptied it.
        ClearSettings()
        RecalledPlan = -1
        ShowPage(WZR_IPSettings, False)
    End Sub

    ''' <summary>Empties the wizard's pages and the plan they hold.</summary>
    Public Sub ClearSettings()
        ' A fresh plan drops the labels, notes, readings and previous readings of any earlier run.
        ' Setting the stage count to 0 empties the Back history: later pushes overwrite
        ' LastWizzardPage from index 0.
        WizardPlan = New T_InspectionPlan
        WizardStageCount = 0
        For Each Box As Control In New Control() {Txt_Location_ID, Txt_LocationNotes, Txt_GridRows, Txt_GridColumns, Txt_AlarmMin,
                                                  Txt_AlarmMax, Txt_SelectionRange}
            Box.Text = ""
        Next
        For Each Note As Control In CA_Notes
            Note.Text = ""
        Next
        Txt_Sheets.Text = "1"
        ' Index 1 is 2D, which opens the columns box; index 0 is 1D.
        Cmb_GridMode.SelectedIndex = 1
        Cmd_Increment_Mode.SelectedIndex = 0
        Cmb_StoreMode.SelectedIndex = 0
        Cmb_NotesMode.SelectedIndex = 0
        Chk_AlarmEnabled.Checked = False
        Chk_Previous_Readings.Checked = False
        Chk_SequenceTest.Checked = False
        ' Unchecking a box raises CheckedChanged only when it was checked, so both handlers are
        ' called directly to set the alarm boxes and the increment list to match even when nothing
        ' changed.
        Chk_AlarmEnabled_CheckedChanged(Nothing, EventArgs.Empty)
        Chk_SequenceTest_CheckedChanged(Nothing, EventArgs.Empty)
        ' Leaving only the header row makes every row count as new the next time SizeLabelsGrid
        ' sizes the grid, so it gets the plan's label or its default.
        For Each Grid As C1.Win.C1FlexGrid.C1FlexGrid In New C1.Win.C1FlexGrid.C1FlexGrid() {Grd_RowText, Grd_ColumnText, Grd_WorksheetNames}
            Grid.Rows.Count = 1
        Next
        ' With no workbook, the previous-readings page creates an empty one the next time it
        ' shows.
        WBkView_Previous.ActiveWorkbook = Nothing
        ShowPage(Nothing, False)
    End Sub

    ''' <summary>Shows Page (Nothing shows none) in place of the other pages; going forward remembers the page left for Back.</summary>
    Private Sub ShowPage(ByVal Page As DevComponents.DotNetBar.PanelEx, Optional ByVal Forward As Boolean = True)
        ' Only these panels are swapped, and every one of them except Page is hidden, the plan
        ' view included.
        Dim Pages() As DevComponents.DotNetBar.PanelEx = {WZR_IPSettings, WZR_IPNotes, WZR_CustomLebels, WZR_Previous_Readings,
                                                          WZR_InspectionPLan, Wzr_Import_IP, Pnl_PlanView}
        If Forward Then
            ' Going forward grows the history by one and stores the page visible now, or Nothing
            ' when none is. For example, settings then Next stores the settings page at index 0
            ' and sets the count to 1; Back then lowers the count to 0 and shows entry 0.
            ReDim Preserve LastWizzardPage(WizardStageCount)
            LastWizzardPage(WizardStageCount) = Pages.FirstOrDefault(Function(P) P.Visible)
            WizardStageCount += 1
        End If
        For Each P As DevComponents.DotNetBar.PanelEx In Pages
            ' Hiding or showing a page raises its VisibleChanged handler below, which fills the
            ' page each time it appears.
            P.Visible = P Is Page
        Next
    End Sub

    Private Sub WizardBack(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Wzr_Notes_Back.Click, Btn_Wzr_CustomLebels_Back.Click,
            Btn_Wzr_Previous_Back.Click, Btn_Wrz_IP_Back.Click
        ' Back pops one entry and shows it without pushing, so pressing Back repeatedly walks the
        ' history to its start.
        WizardStageCount -= 1
        ShowPage(LastWizzardPage(WizardStageCount), False)
    End Sub

    Private Sub Btn_Wzr_IPSettings_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Wzr_IPSettings_Next.Click
        ' No field is written until the rows and columns have passed, so a rejected entry leaves
        ' the plan as it was. The settings are stored back whole further down.
        Dim Settings As ISP_SettingsType = WizardPlan.ISP_Settings
        ' OrElse stops at the grid mode, so in 1D the columns box is never checked.
        If Not IsWholeNumber(Txt_GridRows.Text) OrElse (Cmb_GridMode.SelectedIndex = 1 AndAlso Not IsWholeNumber(Txt_GridColumns.Text)) Then
            MsgBox(My.Resources.RS_RowCol_Error_Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Settings.Location_ID = Txt_Location_ID.Text
        Settings.Location_Notes = Txt_LocationNotes.Text
        Settings.GridMode = Cmb_GridMode.SelectedIndex
        Settings.Rows = CInt(Txt_GridRows.Text)
        ' A 1D plan always has one column, whatever the columns box holds.
        Settings.Columns = If(Settings.GridMode = 1, CInt(Txt_GridColumns.Text), 1)
        ' A sheets box that is not a positive whole number gives one sheet; for example, "0" or ""
        ' gives 1.
        Settings.Sheets = If(IsWholeNumber(Txt_Sheets.Text), CInt(Txt_Sheets.Text), 1)
        Settings.IncrementMode = Cmd_Increment_Mode.SelectedIndex
        Settings.StoreMode = Cmb_StoreMode.SelectedIndex
        Settings.NotesMode = Cmb_NotesMode.SelectedIndex
        Settings.AlarmsOn = Chk_AlarmEnabled.Checked
        ' Val reads the leading number with a period as the decimal point: "12.5mm" gives 12.5, ""
        ' gives 0, and "12,5" gives 12.
        Settings.AlarmMin = Val(Txt_AlarmMin.Text)
        Settings.AlarmMax = Val(Txt_AlarmMax.Text)
        Settings.PreviousReadings = Chk_Previous_Readings.Checked
        Settings.SequenceTest = Chk_SequenceTest.Checked
        ' A recalled plan keeps its own measurement count. Only a plan that has none yet gets 1.
        If Settings.ThicknessMeasurements = 0 Then Settings.ThicknessMeasurements = 1
        WizardPlan.ISP_Settings = Settings
        ShowPage(WZR_IPNotes)
    End Sub

    ''' <summary>
    ''' Besides DigitQ's check of the trimmed text, Val must read above zero, so "0" and "000" fail.
    ''' </summary>
    Private Shared Function IsWholeNumber(ByVal Text As String) As Boolean
        Return DigitQ(Text.Trim()) AndAlso Val(Text) > 0
    End Function

    Private Sub Btn_Wzr_Notes_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Wzr_Notes_Next.Click
        ' One note per box, in CA_Notes order, with blank boxes stored as "" so that indexes keep
        ' matching the boxes.
        WizardPlan.ISP_Settings.Notes = CA_Notes.Select(Function(Note) Note.Text).ToArray()
        ShowPage(WZR_CustomLebels)
    End Sub

    Private Sub Btn_Wzr_CustomLabels_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Wzr_CustomLabels_Next.Click
        ' In 1D the column grid stays hidden and is never sized, so it keeps only its header row
        ' after ClearSettings and ColumnLabels becomes an empty array. FillGrid and PlanWorkbook
        ' then fall back to column letters.
        WizardPlan.ISP_Settings.RowLabels = GridLabels(Grd_RowText)
        WizardPlan.ISP_Settings.ColumnLabels = GridLabels(Grd_ColumnText)
        WizardPlan.ISP_Settings.SheetNames = GridLabels(Grd_WorksheetNames)
        ' The previous-readings page is skipped unless the plan asks for previous readings.
        ShowPage(If(WizardPlan.ISP_Settings.PreviousReadings, WZR_Previous_Readings, WZR_InspectionPLan))
    End Sub

    Private Sub Btn_Wzr_Previous_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Wzr_Previous_Next.Click
        ShowPage(WZR_InspectionPLan)
    End Sub

    ''' <summary>The labels of a labels grid, from its first column.</summary>
    Private Shared Function GridLabels(ByVal Grid As C1.Win.C1FlexGrid.C1FlexGrid) As String()
        ' Rows start at 1, which skips the header row; a grid with only its header gives an empty
        ' array.
        Return Enumerable.Range(1, Grid.Rows.Count - 1).Select(Function(Row) CStr(Grid(Row, 1))).ToArray()
    End Function

    ''' <summary>Sizes a labels grid to Count rows, keeping the labels it has and giving new rows DefaultLabel(row).</summary>
    Private Shared Sub SizeLabelsGrid(ByVal Grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Caption As String, ByVal Count As Integer,
                                      ByVal Labels() As String, ByVal DefaultLabel As Func(Of Integer, String))
        ' This is the number of label rows before resizing. Rows up to this number keep the text
        ' typed into them unless the plan has a label for them.
        Dim Kept As Integer = Grid.Rows.Count - 1
        Grid.Cols.Count = 2
        Grid(0, 1) = Caption
        Grid.Rows.Count = Count + 1
        ' The plan's labels win over the grid's, then kept rows stay, and new rows get the
        ' default. For example, with 3 kept rows, no plan labels and Count 5, rows 1 to 3 keep
        ' their text and rows 4 and 5 get "4" and "5". Shrinking drops the rows past Count.
        For Row As Integer = 1 To Count
            If Labels IsNot Nothing AndAlso Row <= Labels.Length Then
                Grid(Row, 1) = Labels(Row - 1)
            ElseIf Row > Kept Then
                Grid(Row, 1) = DefaultLabel(Row)
            End If
        Next
    End Sub

    Private Sub WZR_CustomLebels_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WZR_CustomLebels.VisibleChanged
        If Not WZR_CustomLebels.Visible Then Exit Sub
        With WizardPlan.ISP_Settings
            ' Row labels default to 1-based numbers and sheet names to "Sheet n", with n counting
            ' from 1.
            SizeLabelsGrid(Grd_RowText, Lbl_Rows.Text, .Rows, .RowLabels, Function(Row) CStr(Row))
            SizeLabelsGrid(Grd_WorksheetNames, Lbl_Sheets.Text, .Sheets, .SheetNames, Function(Row) "Sheet " & Row)
            ' Making the column grid visible raises its VisibleChanged handler, which sizes it to
            ' the plan's columns.
            Grd_ColumnText.Visible = .GridMode = 1
        End With
    End Sub

    Private Sub Grd_ColumnText_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grd_ColumnText.VisibleChanged
        If Not Grd_ColumnText.Visible Then Exit Sub
        With WizardPlan.ISP_Settings
            ' Grid rows count from 1 and ColumnLetter counts from 0, so row 1 gets A.
            SizeLabelsGrid(Grd_ColumnText, Lbl_Cols.Text, .Columns, .ColumnLabels, Function(Col) ColumnLetter(Col - 1))
        End With
    End Sub

    ''' <summary>The spreadsheet letter of a 0-based column: 0 is A, 26 is AA.</summary>
    Friend Shared Function ColumnLetter(ByVal Column As Integer) As String
        ' Each step puts the letter of the last place after the letters of the rest, one less. For
        ' example, 27 gives ColumnLetter(0) & "B" = "AB"; 701 gives "ZZ"; 702 gives
        ' ColumnLetter(26) & "A" = "AAA".
        Return If(Column >= 26, ColumnLetter(Column \ 26 - 1), "") & Chr(Asc("A"c) + Column Mod 26)
    End Function

    Private Sub WZR_IPSettings_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WZR_IPSettings.VisibleChanged
        If WZR_IPSettings.Visible Then Txt_Location_ID.Focus()
    End Sub

    Private Sub WZR_IPNotes_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WZR_IPNotes.VisibleChanged
        If WZR_IPNotes.Visible Then Txt_Note1.Focus()
    End Sub

    Private Sub WZR_Previous_Readings_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WZR_Previous_Readings.VisibleChanged
        ' A workbook loaded earlier stays through Back and Next. An empty one is only made when
        ' there is none, which is after ClearSettings.
        If WZR_Previous_Readings.Visible AndAlso WBkView_Previous.ActiveWorkbook Is Nothing Then
            WBkView_Previous.ActiveWorkbook = Factory.GetWorkbook()
        End If
    End Sub

    ''' <summary>The plan page shows the plan being built in its workbook view.</summary>
    Private Sub WZR_InspectionPLan_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WZR_InspectionPLan.VisibleChanged
        ' PlanWorkbook indexes every row and column of Readings and PreviousReadings, so the
        ' wizard's plan is first sized by WithReadings. The view is rebuilt each time, so it
        ' follows any settings changed after going Back.
        If WZR_InspectionPLan.Visible Then WkBook_CylanexInspectionPlan.ActiveWorkbook = PlanWorkbook(WithReadings(WizardPlan))
    End Sub

    Private Sub Chk_AlarmEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_AlarmEnabled.CheckedChanged
        ' The values are still read on Next when the boxes are disabled. It is AlarmsOn that
        ' decides whether they count.
        Txt_AlarmMin.Enabled = Chk_AlarmEnabled.Checked
        Txt_AlarmMax.Enabled = Chk_AlarmEnabled.Checked
    End Sub

    Private Sub Chk_Previous_Readings_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Previous_Readings.CheckedChanged
        ' The setting is stored as soon as the box changes, before Next on the settings page
        ' stores it again from the same box.
        WizardPlan.ISP_Settings.PreviousReadings = Chk_Previous_Readings.Checked
    End Sub

    ''' <summary>A sequence test steps through the locations in order, so its increment mode applies.</summary>
    Private Sub Chk_SequenceTest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_SequenceTest.CheckedChanged
        Cmd_Increment_Mode.Enabled = Chk_SequenceTest.Checked
    End Sub

    ''' <summary>A 1D plan has one column, so the columns box is only open in 2D.</summary>
    Private Sub Cmb_GridMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_GridMode.SelectedIndexChanged
        Txt_GridColumns.Enabled = Cmb_GridMode.SelectedIndex = 1
        ' In 1D the box shows the single column that Next stores.
        If Cmb_GridMode.SelectedIndex = 0 Then Txt_GridColumns.Text = "1"
    End Sub

    ''' <summary>Stores the wizard's plan in InspectionPlans (in place of a recalled plan) and lists it.</summary>
    Public Sub Confirm_Inspection_Plan()
        ' A recalled plan is written back into its own slot, and a new plan goes into the lowest
        ' free slot.
        Dim Index As Integer = If(RecalledPlan >= 0, RecalledPlan, FreePlan())
        If Index < 0 Then
            ' With no free slot, the wizard keeps its pages, so the plan can be confirmed again
            ' after another plan is deleted.
            MsgBox(SavePlanWarning, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The stored plan has its reading arrays sized to its settings. IsValid marks the slot as
        ' in use, so FreePlan, the list and saving all skip it.
        InspectionPlans(Index) = WithReadings(WizardPlan)
        InspectionPlans(Index).IsValid = True
        Refresh_PlanList()
        ClearSettings()
    End Sub

    ''' <summary>The first unused plan, -1 when every plan is in use.</summary>
    Private Shared Function FreePlan() As Integer
        ' Slots run from 0 to GetMaxInspectionPlans inclusive, and the lowest unused slot wins.
        For Index As Integer = 0 To GetMaxInspectionPlans()
            If Not InspectionPlans(Index).IsValid Then Return Index
        Next
        Return -1
    End Function

    ''' <summary>Plan with its reading arrays sized to its sheets, rows and columns, keeping what they hold.</summary>
    Friend Shared Function WithReadings(ByVal Plan As T_InspectionPlan) As T_InspectionPlan
        With Plan.ISP_Settings
            ' The sheets are stacked in one array of rows, with row r of sheet s at index s * Rows
            ' + r. For example, 2 sheets of 3 rows give 6 rows, and the first row of the second
            ' sheet is at index 3. A plan with 0 sheets is treated as one sheet.
            Dim RowCount As Integer = Math.Max(.Sheets, 1) * .Rows
            Dim Readings(RowCount - 1)() As T_Reading
            Dim Previous(RowCount - 1)() As String
            For Row As Integer = 0 To RowCount - 1
                ' With 0 columns, ReDim to -1 gives empty rows.
                ReDim Readings(Row)(.Columns - 1)
                ReDim Previous(Row)(.Columns - 1)
                For Col As Integer = 0 To .Columns - 1
                    ' Only cells inside both the old and the new shape are copied. Shrinking drops
                    ' the rest, and cells added by growing keep their defaults.
                    If Plan.Readings IsNot Nothing AndAlso Row < Plan.Readings.Length AndAlso Col < Plan.Readings(Row).Length Then
                        Readings(Row)(Col) = Plan.Readings(Row)(Col)
                    End If
                    If Plan.PreviousReadings IsNot Nothing AndAlso Row < Plan.PreviousReadings.Length AndAlso Col < Plan.PreviousReadings(Row).Length Then
                        Previous(Row)(Col) = Plan.PreviousReadings(Row)(Col)
                    End If
                Next
            Next
            ' The plan that was passed in is not changed through its parameter; callers store the
            ' returned plan.
            Plan.Readings = Readings
            Plan.PreviousReadings = Previous
        End With
        Return Plan
    End Function

#End Region

#Region "Previous readings"

    Private Sub Btn_LoadSheel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_LoadSheel.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim Book As IWorkbook = OpenWorkbook(OpenFileDialog1.FileName)
            ' OpenWorkbook has already reported a file it could not read, and the sheet shown
            ' before stays.
            If Book IsNot Nothing Then WBkView_Previous.ActiveWorkbook = Book
        End If
    End Sub

    Private Sub Btn_Select_Range_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Select_Range.Click
        ' The address goes into a text box, so it can be edited before Add reads it.
        Txt_SelectionRange.Text = WBkView_Previous.RangeSelection.Address
    End Sub

    ''' <summary>Copies the selected range of the sheet into the plan's previous readings, row by row.</summary>
    Private Sub Btn_Add_to_Plan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Add_to_Plan.Click
        Dim Selection As IRange = WBkView_Previous.ActiveWorkbook.ActiveWorksheet.Cells(Txt_SelectionRange.Text)
        ' Sizing first makes sure PreviousReadings exists and matches the settings as they are
        ' now.
        WizardPlan = WithReadings(WizardPlan)
        ' The selection fills the stacked rows from sheet 0 on and is cut to the plan's size. For
        ' example, for 2 sheets of 3 rows by 4 columns, a 10 by 5 selection fills rows 0 to 5
        ' (both sheets) and columns 0 to 3.
        For Row As Integer = 0 To Math.Min(Selection.RowCount, WizardPlan.PreviousReadings.Length) - 1
            For Col As Integer = 0 To Math.Min(Selection.ColumnCount, WizardPlan.ISP_Settings.Columns) - 1
                WizardPlan.PreviousReadings(Row)(Col) = CellText(Selection(Row, Col))
            Next
        Next
    End Sub

#End Region

#Region "Plan list"

    ''' <summary>Lists every valid plan, each item tagged with its plan index.</summary>
    Public Sub Refresh_PlanList()
        ' The list is rebuilt from the slots. Because invalid slots are skipped, list positions do
        ' not match slot indexes, so each item carries its slot in Tag.
        LstView_Inspections.Items.Clear()
        For Index As Integer = 0 To GetMaxInspectionPlans()
            If InspectionPlans(Index).IsValid Then
                With InspectionPlans(Index).ISP_Settings
                    Dim Item As New ListViewItem(If(.Location_ID <> "", .Location_ID, My.Resources.RS_Plan & " " & Index), 7)
                    ' VB compares a Nothing string as equal to "", so a reading that was never
                    ' taken is not counted as taken.
                    Item.SubItems.AddRange(New String() {If(.GridMode = 1, "2D", "1D"), CStr(.Rows), CStr(.Columns),
                        CStr(InspectionPlans(Index).Readings.Sum(Function(Row) Row.Count(Function(Reading) Reading.Value <> ""))),
                        If(.AlarmsOn, .AlarmMin & " - " & .AlarmMax, My.Resources.RS_OFF)})
                    Item.Tag = Index
                    LstView_Inspections.Items.Add(Item)
                End With
            End If
        Next
        ' Rebuilding the list loses its selection, so the summary is emptied too.
        Show_Plan_Summary(-1)
    End Sub

    ''' <summary>The index of the plan selected in the list, -1 with none.</summary>
    Private Function SelectedPlan() As Integer
        If LstView_Inspections.SelectedItems.Count = 0 Then Return -1
        Return CInt(LstView_Inspections.SelectedItems(0).Tag)
    End Function

    Private Sub Show_Plan_Summary(ByVal Index As Integer)
        ' With no plan, default settings are used and Shown blanks the fields whose defaults would
        ' still show something, such as the mode names and the numbers.
        Dim Settings As ISP_SettingsType = If(Index >= 0, InspectionPlans(Index).ISP_Settings, New ISP_SettingsType)
        Dim Shown As Boolean = Index >= 0
        Txt_PlanName.Text = Settings.Location_ID
        Txt_PlanDescription.Text = Settings.Location_Notes
        ' Only notes with text are shown, joined by commas.
        Txt_Notes.Text = If(Settings.Notes Is Nothing, "", String.Join(", ", Settings.Notes.Where(Function(Note) Note <> "")))
        Txt_GridMode.Text = If(Not Shown, "", If(Settings.GridMode = 1, My.Resources.RS_GrideMode2, My.Resources.RS_GridMode1))
        Txt_Grid_X.Text = If(Shown, CStr(Settings.Columns), "")
        Txt_Grid_Y.Text = If(Shown, CStr(Settings.Rows), "")
        Txt_Increment.Text = If(Not Shown, "", If(Settings.IncrementMode = 1, My.Resources.RS_IncMode2, My.Resources.RS_IncMode1))
        ' StoreMode indexes the four store-mode texts, so it must be 0 to 3.
        Txt_Store.Text = If(Shown, {My.Resources.RS_StoreMode1, My.Resources.RS_StoreMode2, My.Resources.RS_StoreMode3,
                                    My.Resources.RS_StoreMode4}(Settings.StoreMode), "")
        ' With alarms off, the low box says that no alarms are enabled and the high box stays
        ' empty.
        Txt_AlarmL.Text = If(Shown And Settings.AlarmsOn, CStr(Settings.AlarmMin), If(Shown, My.Resources.RS_NoAlarmsEnabled, ""))
        Txt_AlarmH.Text = If(Shown And Settings.AlarmsOn, CStr(Settings.AlarmMax), "")
        Txt_NotesMode.Text = If(Not Shown, "", If(Settings.NotesMode = 1, My.Resources.RS_AlwaysAsk, My.Resources.RS_LongPress))
    End Sub

    Private Sub LstView_Inspections_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstView_Inspections.SelectedIndexChanged
        Show_Plan_Summary(SelectedPlan())
    End Sub

    Private Sub LstView_Inspections_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LstView_Inspections.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The menu opens at the click, and the Opening handler cancels it when no plan is
            ' selected.
            CtxMenu_PlanOptions.Show(LstView_Inspections, e.Location)
        End If
    End Sub

    ''' <summary>The plan menu only opens over a selected plan.</summary>
    Private Sub CtxMenu_PlanOptions_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CtxMenu_PlanOptions.Opening
        e.Cancel = SelectedPlan() < 0
    End Sub

    Private Sub CtxMenu_PlanOptions_Opened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtxMenu_PlanOptions.Opened
        ' The menu is moved to the pointer's screen position after it opens.
        CtxMenu_PlanOptions.Left = MousePosition.X
        CtxMenu_PlanOptions.Top = MousePosition.Y
    End Sub

    ''' <summary>Loads the selected plan into the wizard's pages, to be changed and confirmed again.</summary>
    Private Sub CtxItem_RecallPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtxItem_RecallPlan.Click
        Dim Index As Integer = SelectedPlan()
        ' ClearSettings comes first because it replaces WizardPlan and empties the history. The
        ' recalled plan is assigned after it, so that the box changes below, which raise their
        ' handlers, act on the recalled plan.
        ClearSettings()
        RecalledPlan = Index
        WizardPlan = InspectionPlans(Index)
        With WizardPlan.ISP_Settings
            Txt_Location_ID.Text = .Location_ID
            Txt_LocationNotes.Text = .Location_Notes
            ' The grid mode is set before the columns: choosing 1D writes "1" into the columns
            ' box, and the stored column count then overwrites it.
            Cmb_GridMode.SelectedIndex = .GridMode
            Txt_GridRows.Text = CStr(.Rows)
            Txt_GridColumns.Text = CStr(.Columns)
            Txt_Sheets.Text = CStr(.Sheets)
            Cmd_Increment_Mode.SelectedIndex = .IncrementMode
            Cmb_StoreMode.SelectedIndex = .StoreMode
            Cmb_NotesMode.SelectedIndex = .NotesMode
            Chk_AlarmEnabled.Checked = .AlarmsOn
            ' The invariant culture writes a period as the decimal point, which is how Val reads
            ' the value back on Next.
            Txt_AlarmMin.Text = .AlarmMin.ToString(CultureInfo.InvariantCulture)
            Txt_AlarmMax.Text = .AlarmMax.ToString(CultureInfo.InvariantCulture)
            Chk_Previous_Readings.Checked = .PreviousReadings
            Chk_SequenceTest.Checked = .SequenceTest
            ' At most 15 notes are loaded, as many as there are boxes, and fewer when the plan
            ' holds fewer.
            For Note As Integer = 0 To Math.Min(If(.Notes Is Nothing, 0, .Notes.Length), CA_Notes.Length) - 1
                CA_Notes(Note).Text = .Notes(Note)
            Next
        End With
        ' The settings page starts a new history, so nothing is pushed.
        ShowPage(WZR_IPSettings, False)
    End Sub

    Private Sub CtxItem_DeletePlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtxItem_DeletePlan.Click
        ' A new, empty plan is not valid, which frees the slot for FreePlan and drops it from the
        ' list.
        InspectionPlans(SelectedPlan()) = New T_InspectionPlan
        Refresh_PlanList()
    End Sub

    Private Sub CtxItem_SavePlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtxItem_SavePlan.Click
        ' The file holds a collection of one plan, so Open_InspectionData reads it like any other
        ' collection.
        SavePlans(New T_InspectionPlan() {InspectionPlans(SelectedPlan())})
    End Sub

    ''' <summary>Removes every loaded plan.</summary>
    Public Sub ClearPlans()
        Redimention_InspectionPlans()
        Refresh_PlanList()
    End Sub

#End Region

#Region "Plan collections"

    ''' <summary>Saves every valid plan to a plan collection file; Source 1 is the thickness screen, 2 the inspection view.</summary>
    Public Sub Save_InspectionData(ByVal Source As Integer)
        ' Only slots in use are saved, in slot order.
        SavePlans(InspectionPlans.Where(Function(Plan) Plan.IsValid).ToArray())
    End Sub

    Private Sub SavePlans(ByVal Plans() As T_InspectionPlan)
        ' With nothing to save, the warning is shown and no file dialog opens.
        If Plans.Length = 0 Then
            MsgBox(SavePlanWarning, MsgBoxStyle.Exclamation)
        ElseIf Dlg_SavIPPlans.ShowDialog() = DialogResult.OK Then
            WritePlanCollection(Dlg_SavIPPlans.FileName, Plans)
        End If
    End Sub

    ''' <summary>Writes Plans to a plan collection file (XML of the T_InspectionPlan array).</summary>
    Friend Shared Sub WritePlanCollection(ByVal FileName As String, ByVal Plans() As T_InspectionPlan)
        ' StreamWriter replaces any existing file. Using closes it even when serializing throws.
        Using Writer As New StreamWriter(FileName)
            Call New Xml.Serialization.XmlSerializer(GetType(T_InspectionPlan())).Serialize(Writer, Plans)
        End Using
    End Sub

    ''' <summary>The plans of a plan collection file; throws when it is not one.</summary>
    Friend Shared Function ReadPlanCollection(ByVal FileName As String) As T_InspectionPlan()
        Using Reader As New StreamReader(FileName)
            ' The serializer uses the same array type as WritePlanCollection, so the files
            ' round-trip. XML of any other shape makes Deserialize throw, which the callers catch.
            Return CType(New Xml.Serialization.XmlSerializer(GetType(T_InspectionPlan())).Deserialize(Reader), T_InspectionPlan())
        End Using
    End Function

    ''' <summary>
    ''' Adds the plans of a plan collection file to those loaded; Source 1 is the thickness screen,
    ''' 2 the inspection view, whose plan list is then filled with them.
    ''' </summary>
    Public Sub Open_InspectionData(ByVal Source As Integer)
        Dim Plans() As T_InspectionPlan
        If Dlg_OpenIPPlans.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The Catch covers any failure, from opening the file to reading its XML, and adds nothing
        ' in that case.
        Try
            Plans = ReadPlanCollection(Dlg_OpenIPPlans.FileName)
        Catch
            MsgBox(FileFormateWarning & " " & Dlg_OpenIPPlans.FileName, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        ' Each plan takes the next free slot. Once the slots run out, AddPlan shows its warning
        ' once for each remaining plan.
        For Each Plan As T_InspectionPlan In Plans
            AddPlan(Plan)
        Next
        ' Only the inspection view's plan list is refilled here; AddPlan has already refreshed
        ' this form's list.
        If Source = 2 Then
            Frm_MainContainer.Cmb_InspectionPlans_Clear()
            For Index As Integer = 0 To GetMaxInspectionPlans()
                If InspectionPlans(Index).IsValid Then Frm_MainContainer.Cmb_InspectionPlans_AddItem(Index)
            Next
        End If
    End Sub

    ''' <summary>Stores Plan in the first unused plan and lists it; returns its index, -1 when every plan is in use.</summary>
    Friend Function AddPlan(ByVal Plan As T_InspectionPlan) As Integer
        Dim Index As Integer = FreePlan()
        If Index < 0 Then
            MsgBox(SavePlanWarning, MsgBoxStyle.Exclamation)
        Else
            ' The plan is sized by WithReadings, so a file holding ragged or missing reading
            ' arrays is evened out to its settings.
            InspectionPlans(Index) = WithReadings(Plan)
            InspectionPlans(Index).IsValid = True
            Refresh_PlanList()
        End If
        Return Index
    End Function

#End Region

#Region "Workbooks"

    ''' <summary>The workbook of FileName, or Nothing (after saying so) when it is not one.</summary>
    Private Function OpenWorkbook(ByVal FileName As String) As IWorkbook
        Try
            ' Any failure to read the file is reported here, so callers only test for Nothing.
            Return Factory.GetWorkbook(FileName)
        Catch
            MsgBox(FileFormateWarning & " " & FileName, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A plan as a workbook: a sheet per plan sheet with the heading, the worksheet version, the
    ''' description and alarms above a grid of the column labels, row labels and readings (previous
    ''' readings where none is taken yet), then a "Settings" sheet with a named row per setting and note.
    ''' </summary>
    Friend Function PlanWorkbook(ByVal Plan As T_InspectionPlan) As IWorkbook
        Dim Book As IWorkbook = Factory.GetWorkbook()
        With Plan.ISP_Settings
            For Sheet As Integer = 0 To Math.Max(.Sheets, 1) - 1
                ' Sheet 0 reuses the new workbook's first sheet, and every later plan sheet is
                ' added.
                Dim Cells As IRange = If(Sheet = 0, Book.Worksheets(0), Book.Worksheets.Add()).Cells
                Cells.Worksheet.Name = If(.SheetNames IsNot Nothing AndAlso Sheet < .SheetNames.Length, .SheetNames(Sheet), "Sheet " & Sheet + 1)
                ' Row 1 holds the worksheet version and its heading, which OpenExcelFile and the
                ' merge export check before they read or write a workbook.
                Cells(0, 0).Value = InspectionPlanHeaderString
                Cells(0, 1).Value = .Location_ID
                Cells(1, 0).Value = WorkSheetVersionHeading
                Cells(1, 1).Value = WorksheetVersion
                Cells(2, 0).Value = Lbl_Location_Notes.Text
                Cells(2, 1).Value = .Location_Notes
                If .AlarmsOn Then
                    ' The alarms row is written only when alarms are on, so it stays blank
                    ' otherwise.
                    Cells(3, 0).Value = Lbl_Alarms.Text
                    Cells(3, 1).Value = .AlarmMin
                    Cells(3, 2).Value = .AlarmMax
                End If
                ' Column labels go in row 5 from column 1, row labels in column 0 from row 6, and
                ' readings at ReadingCell below them.
                For Col As Integer = 0 To .Columns - 1
                    Cells(5, Col + 1).Value = If(.ColumnLabels IsNot Nothing AndAlso Col < .ColumnLabels.Length, .ColumnLabels(Col), ColumnLetter(Col))
                Next
                For Row As Integer = 0 To .Rows - 1
                    Cells(6 + Row, 0).Value = If(.RowLabels IsNot Nothing AndAlso Row < .RowLabels.Length, .RowLabels(Row), CStr(Row + 1))
                    For Col As Integer = 0 To .Columns - 1
                        Dim Reading As String = Plan.Readings(Sheet * .Rows + Row)(Col).Value
                        ' A taken reading wins. Where none is taken yet, the previous reading
                        ' fills the cell, and a cell with neither stays empty.
                        If Reading = "" Then Reading = Plan.PreviousReadings(Sheet * .Rows + Row)(Col)
                        If Reading <> "" Then ReadingCell(Cells, Row, Col).Value = ReadingCellValue(Reading)
                    Next
                Next
            Next
            ' The Settings sheet comes after the plan sheets, and OpenExcelFile finds it by its
            ' name.
            Dim Settings As IRange = Book.Worksheets.Add().Cells
            Settings.Worksheet.Name = "Settings"
            ' These 15 values must stay in the order of SettingNames and of the rows OpenExcelFile
            ' reads, 0 to 14.
            Dim Values() As Object = {.Location_ID, .Location_Notes, .GridMode, .Rows, .Columns, .Sheets, .IncrementMode, .StoreMode,
                                      .AlarmsOn, .AlarmMin, .AlarmMax, .NotesMode, .PreviousReadings, .SequenceTest, .ThicknessMeasurements}
            For Row As Integer = 0 To Values.Length - 1
                Settings(Row, 0).Value = SettingNames(Row)
                Settings(Row, 1).Value = Values(Row)
            Next
            ' Notes follow the settings, so Note 1 is on row 15.
            For Note As Integer = 0 To If(.Notes Is Nothing, 0, .Notes.Length) - 1
                Settings(Values.Length + Note, 0).Value = "Note " & Note + 1
                Settings(Values.Length + Note, 1).Value = .Notes(Note)
            Next
        End With
        Return Book
    End Function

    ''' <summary>A cell's value as text in the invariant culture, so a number reads the same in every language.</summary>
    Private Shared Function CellText(ByVal Cell As IRange) As String
        ' An empty cell gives "", and a number such as 4.25 gives "4.25" even where the system
        ' writes a decimal comma.
        Return Convert.ToString(Cell.Value, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The cell of a plan workbook's sheet that holds the reading of a row and column of the plan.</summary>
    Friend Shared Function ReadingCell(ByVal Cells As IRange, ByVal Row As Integer, ByVal Col As Integer) As IRange
        ' Plan row 0, column 0 is sheet cell (6, 1), which is B7.
        Return Cells(6 + Row, Col + 1)
    End Function

    ''' <summary>A reading as its workbook cell holds it: a number where it reads as one (with a decimal point, as Val reads it), else its text.</summary>
    Friend Shared Function ReadingCellValue(ByVal Reading As String) As Object
        Dim Number As Double? = Frm_AdvThicknessDataView.Thickness(Reading)
        ' A reading that parses becomes a numeric cell, so "4.25" is stored as 4.25, while "n/a"
        ' stays text. CObj gives both branches the type Object.
        Return If(Number.HasValue, CObj(Number.Value), Reading)
    End Function

    ''' <summary>
    ''' The order must match the Values array in PlanWorkbook and the Value indexes in
    ''' OpenExcelFile.
    ''' </summary>
    Private Shared ReadOnly SettingNames() As String = {"Location ID", "Location notes", "Grid mode", "Rows", "Columns", "Sheets",
        "Increment mode", "Store mode", "Alarms on", "Alarm min", "Alarm max", "Notes mode", "Previous readings", "Sequence test",
        "Thickness measurements"}

    ''' <summary>Saves the plan selected in the list as a workbook.</summary>
    Public Sub SaveExcelInspectionPlan()
        If SelectedPlan() < 0 Then
            MsgBox(My.Resources.RS_No_Plan, MsgBoxStyle.Exclamation)
        ElseIf SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' OpenXMLWorkbook is the .xlsx format.
            PlanWorkbook(InspectionPlans(SelectedPlan())).SaveAs(SaveFileDialog1.FileName, FileFormat.OpenXMLWorkbook)
        End If
    End Sub

    ''' <summary>Imports a plan from a workbook laid out as SaveExcelInspectionPlan writes it.</summary>
    Public Sub OpenExcelFile()
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Book As IWorkbook = OpenWorkbook(OpenFileDialog1.FileName)
        If Book Is Nothing Then Exit Sub
        Dim Settings As IWorksheet = Book.Worksheets("Settings")
        Dim First As IRange = Book.Worksheets(0).Cells
        ' The same version heading and version that PlanWorkbook writes in row 1 of each sheet are
        ' required, as well as a Settings sheet.
        If First(1, 0).Text <> WorkSheetVersionHeading OrElse First(1, 1).Text <> WorksheetVersion OrElse Settings Is Nothing Then
            MsgBox(WorkSheetWarning & " " & OpenFileDialog1.FileName, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Plan As New T_InspectionPlan
        ' Settings are read from column 1 of the Settings sheet as invariant text.
        Dim Value As Func(Of Integer, String) = Function(Row) CellText(Settings.Cells(Row, 1))
        With Plan.ISP_Settings
            .Location_ID = Value(0)
            .Location_Notes = Value(1)
            ' Val and CInt turn "2" into 2, and a blank into 0.
            .GridMode = CInt(Val(Value(2)))
            .Rows = CInt(Val(Value(3)))
            .Columns = CInt(Val(Value(4)))
            .Sheets = CInt(Val(Value(5)))
            .IncrementMode = CInt(Val(Value(6)))
            .StoreMode = CInt(Val(Value(7)))
            ' PlanWorkbook stores these as Boolean cells, which read back as "True"; UCase makes
            ' the comparison ignore case.
            .AlarmsOn = UCase(Value(8)) = "TRUE"
            .AlarmMin = Val(Value(9))
            .AlarmMax = Val(Value(10))
            .NotesMode = CInt(Val(Value(11)))
            .PreviousReadings = UCase(Value(12)) = "TRUE"
            .SequenceTest = UCase(Value(13)) = "TRUE"
            .ThicknessMeasurements = CInt(Val(Value(14)))
            ' Exactly CA_Notes.Length notes are read from row 15 on, and blank rows become "".
            .Notes = Enumerable.Range(SettingNames.Length, CA_Notes.Length).Select(Value).ToArray()
            ' Labels are read back from the grid layout of the first sheet, and the sheet names
            ' from the first Sheets worksheets.
            .ColumnLabels = Enumerable.Range(1, .Columns).Select(Function(Col) First(5, Col).Text).ToArray()
            .RowLabels = Enumerable.Range(6, .Rows).Select(Function(Row) First(Row, 0).Text).ToArray()
            .SheetNames = Enumerable.Range(0, .Sheets).Select(Function(Sheet) Book.Worksheets(Sheet).Name).ToArray()
        End With
        ' The plan is sized before its readings are filled.
        Plan = WithReadings(Plan)
        For Sheet As Integer = 0 To Plan.ISP_Settings.Sheets - 1
            Dim Cells As IRange = Book.Worksheets(Sheet).Cells
            For Row As Integer = 0 To Plan.ISP_Settings.Rows - 1
                For Col As Integer = 0 To Plan.ISP_Settings.Columns - 1
                    ' Every imported cell becomes a previous reading, whether PlanWorkbook wrote a
                    ' taken reading there or a previous one, so the imported plan has no readings
                    ' taken yet.
                    Plan.PreviousReadings(Sheet * Plan.ISP_Settings.Rows + Row)(Col) = CellText(ReadingCell(Cells, Row, Col))
                Next
            Next
        Next
        ' AddPlan warns when no slot is free, and the plan is then dropped.
        AddPlan(Plan)
    End Sub

    ''' <summary>
    ''' Imports a plan from a Lansara export: a workbook whose first sheet lists one location per
    ''' row under the headings Location, Row, Column, Thickness, Min and Max. The plan's rows and
    ''' columns are the row and column names in the order they first appear; the thicknesses become
    ''' its previous readings and Min and Max its alarms. The export is shown on the import page.
    ''' </summary>
    Public Sub OpenLansaraFile()
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Book As IWorkbook = OpenWorkbook(OpenFileDialog1.FileName)
        If Book Is Nothing Then Exit Sub
        Dim Cells As IRange = Book.Worksheets(0).Cells
        Dim Headings() As String = {"Location", "Row", "Column", "Thickness", "Min", "Max"}
        ' The six headings must match exactly, in row 0, columns 0 to 5.
        If Not Enumerable.Range(0, Headings.Length).All(Function(Col) Cells(0, Col).Text = Headings(Col)) Then
            MsgBox(WorkSheetWarning & " " & OpenFileDialog1.FileName, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Data rows run from row 1 to the end of the used range, and rows with a blank Row cell
        ' are skipped.
        Dim Points = Enumerable.Range(1, Book.Worksheets(0).UsedRange.RowCount - 1).Where(Function(Row) Cells(Row, 1).Text <> "").ToList()
        ' For example, Row values A, A, B with Column values 1, 2, 1 give rows A and B and columns
        ' 1 and 2, a 2 by 2 plan.
        Dim RowNames As List(Of String) = Points.Select(Function(Row) Cells(Row, 1).Text).Distinct().ToList()
        Dim ColumnNames As List(Of String) = Points.Select(Function(Row) Cells(Row, 2).Text).Distinct().ToList()
        Dim Plan As New T_InspectionPlan
        With Plan.ISP_Settings
            ' The location ID and both alarms come from the first data row only.
            .Location_ID = Cells(1, 0).Text
            ' The plan is 2D only with more than one column name; otherwise it has the single
            ' column of 1D.
            .GridMode = If(ColumnNames.Count > 1, 1, 0)
            .Rows = RowNames.Count
            .Columns = ColumnNames.Count
            .Sheets = 1
            ' Alarms are on when either Min or Max is filled. A blank one reads as 0 through Val.
            .AlarmsOn = Cells(1, 4).Text <> "" OrElse Cells(1, 5).Text <> ""
            .AlarmMin = Val(CellText(Cells(1, 4)))
            .AlarmMax = Val(CellText(Cells(1, 5)))
            .PreviousReadings = True
            .ThicknessMeasurements = 1
            .RowLabels = RowNames.ToArray()
            .ColumnLabels = ColumnNames.ToArray()
        End With
        Plan = WithReadings(Plan)
        For Each Row As Integer In Points
            ' Row and column names come from these same points, so IndexOf always finds them. When
            ' a row and column pair repeats, the later row overwrites the earlier one.
            Plan.PreviousReadings(RowNames.IndexOf(Cells(Row, 1).Text))(ColumnNames.IndexOf(Cells(Row, 2).Text)) = CellText(Cells(Row, 3))
        Next
        ' This is -1 when no slot was free, and then the thickness setting below changes nothing.
        ImportedPlan = AddPlan(Plan)
        WbkView_Excel.ActiveWorkbook = Book
        ' The box starts at 1, the measurement count the import just stored.
        Txt_Thickness_MEA.Text = "1"
        ' The import page is shown without pushing history.
        ShowPage(Wzr_Import_IP, False)
    End Sub

    ''' <summary>Sets how many thickness measurements the imported plan takes at each location.</summary>
    Private Sub Btn_ThicknessMEA_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ThicknessMEA_Set.Click
        ' The count must be a positive whole number, checked the same way as the rows.
        If Not IsWholeNumber(Txt_Thickness_MEA.Text) Then
            MsgBox(My.Resources.RS_RowCol_Error_Message, MsgBoxStyle.Exclamation)
        ElseIf ImportedPlan >= 0 Then
            ' The list does not show this setting, so it is not refreshed.
            InspectionPlans(ImportedPlan).ISP_Settings.ThicknessMeasurements = CInt(Txt_Thickness_MEA.Text)
        End If
    End Sub

#End Region

End Class
