Imports System.Drawing
Imports System.Reflection
Imports SpreadsheetGear

''' <summary>
''' The inspection data view, with tests/data/inspection.ipl opened through Btn_OpenIP and chosen
''' in the plan list: 2 sheets of 3 rows and 3 columns, alarms 6 to 9; its first sheet reads
''' 7.8 5.6 8.2 | 9.4 7.1 - | 6.5 5.9 8.8 against previous readings 8.0 7.2 8.0 | 9.5 8.0 8.4 | 7.0 - 9.0,
''' with A-scans at Top / 0 deg and Middle / 120 deg.
''' </summary>
Public Class DataViewTests

    ''' <summary>
    ''' Every form access in these tests goes through TestUI.Run, so this window is only read or
    ''' clicked inside such a call.
    ''' </summary>
    Private ReadOnly Main As Frm_MainContainer = TestUI.MainWindow()
    ''' <summary>
    ''' Set inside the constructor's first TestUI.Run, so it is Nothing until that call has
    ''' finished.
    ''' </summary>
    Private View As Frm_AdvThicknessDataView

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts here with inspection.ipl
    ''' open and its plan displayed. The path is queued with TestUI.Answer before the Run that
    ''' clicks Btn_OpenIP, so the open dialog the click raises finds it already waiting.
    ''' </summary>
    Public Sub New()
        TestUI.Run(Sub()
                       View = TestUI.Forms().Frm_AdvThicknessDataView
                       Main.InspectionplanDataViewDisplay()
                       ' Emptying the plans first leaves the file's plan as the only entry, which
                       ' is why index 0 below selects it.
                       TestUI.Forms().Frm_InspectionPlan.ClearPlans()
                   End Sub)
        TestUI.Answer(TestUI.DataFile("inspection.ipl"))
        TestUI.Run(Sub()
                       Main.Btn_OpenIP.RaiseClick()
                       TestUI.DropDown(Main.Cmb_InspectionPlans)
                       Main.Cmb_InspectionPlans.SelectedIndex = 0
                       Main.Btn_Display.RaiseClick()
                   End Sub)
    End Sub

    ''' <summary>The grid's cells, rows split by "|" and cells by " ".</summary>
    Private Function Texts() As String
        ' CStr of an empty cell gives "", so a missing reading leaves two separators side by side,
        ' e.g. "9.4 7.1 " for the second row.
        Return GridMap(Function(Row, Col) CStr(View.Grd_DataView(Row, Col)), " ")
    End Function

    ''' <summary>1 for each cell of the grid with a fill, 0 for one without.</summary>
    Private Function Filled() As String
        ' Cells are written with no separator, so a 3 by 3 grid reads like "010|100|010".
        Return GridMap(Function(Row, Col) If(Fill(Row, Col).IsEmpty, "0", "1"), "")
    End Function

    ''' <summary>
    ''' Both ranges start at 1 so row 0 and column 0, which hold the row and column labels, are
    ''' skipped. Count - 1 cells are visited: a grid of 4 rows and 4 columns yields rows 1 to 3 and
    ''' columns 1 to 3, joined by "|" and by Between.
    ''' </summary>
    Private Function GridMap(ByVal Cell As Func(Of Integer, Integer, String), ByVal Between As String) As String
        Dim Grid = View.Grd_DataView
        Return String.Join("|", Enumerable.Range(1, Grid.Rows.Count - 1).Select(
            Function(Row) String.Join(Between, Enumerable.Range(1, Grid.Cols.Count - 1).Select(Function(Col) Cell(Row, Col)))))
    End Function

    ''' <summary>
    ''' A cell with no style counts as unfilled, the same as a style whose BackColor is Color.Empty.
    ''' </summary>
    Private Function Fill(ByVal Row As Integer, ByVal Col As Integer) As Color
        Dim Style = View.Grd_DataView.GetCellStyle(Row, Col)
        Return If(Style Is Nothing, Color.Empty, Style.BackColor)
    End Function

    ''' <summary>True when the colours are all different and step one way in red and the other in green.</summary>
    Private Shared Function Graded(ByVal Colours() As Color) As Boolean
        ' Each step is the change in red and in green from one colour to the next. CInt makes the
        ' difference a signed Integer, so a falling channel gives a negative step.
        Dim Steps = Enumerable.Range(1, Colours.Length - 1).Select(Function(I) (R:=CInt(Colours(I).R) - Colours(I - 1).R, G:=CInt(Colours(I).G) - Colours(I - 1).G)).ToList()
        ' Steps of zero are allowed in either channel, but the Distinct check still makes each
        ' colour differ from every other one.
        Return Colours.Distinct().Count() = Colours.Length AndAlso
            (Steps.All(Function(S) S.R >= 0 AndAlso S.G <= 0) OrElse Steps.All(Function(S) S.R <= 0 AndAlso S.G >= 0))
    End Function

    Private Shared Function Flatten(ByVal Readings()() As T_Reading) As String
        ' Each reading is written as Value/WaveData, so comparing two results checks both the
        ' numbers and the A-scan data together.
        Return String.Join("|", Readings.Select(Function(Row) String.Join(" ", Row.Select(Function(R) R.Value & "/" & R.WaveData))))
    End Function

    Private Sub Mouse(ByVal Handler As String, ByVal Args As EventArgs)
        ' OnMouseMove and OnMouseLeave are protected members of Control, so they are invoked on
        ' the grid by reflection, as if the mouse had done it.
        GetType(Control).GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(View.Grd_DataView, {Args})
    End Sub

    Private Sub PointAt(ByVal Row As Integer, ByVal Col As Integer)
        Dim Cell As Rectangle = View.Grd_DataView.GetCellRect(Row, Col)
        ' Integer division gives the cell's centre: a cell at X 100 with width 60 is pointed at x
        ' 130.
        Mouse("OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, Cell.X + Cell.Width \ 2, Cell.Y + Cell.Height \ 2, 0))
    End Sub

    <Fact>
    Public Sub EachViewTypeColoursItsReadings()
        TestUI.Run(Sub()
                       ' Only one plan is listed, because the constructor cleared the plans before
                       ' opening.
                       Assert.Equal({"Tank 2 nozzles"}, Main.Cmb_InspectionPlans.Items.Cast(Of Object).Select(Function(Item) CStr(Item)))
                       Assert.True(Main.Btn_ExportData.Enabled AndAlso Main.Btn_SaveIP.Enabled AndAlso Main.Btn_SaveFile_IPOnly.Enabled AndAlso Main.Btn_MinMaxView.Enabled)
                       ' Row 0 holds the column labels and column 0 the row labels, so (0, 2) is
                       ' the second column's label and (3, 0) the third row's.
                       Assert.Equal({"120 deg", "Bottom"}, {CStr(View.Grd_DataView(0, 2)), CStr(View.Grd_DataView(3, 0))})
                       Main.Btn_ScanView.RaiseClick()
                       Assert.Equal("7.8 5.6 8.2|9.4 7.1 |6.5 5.9 8.8", Texts())
                       Assert.Equal("000|000|000", Filled())
                       Main.Btn_MinMaxView.RaiseClick()
                       ' Only the readings outside the alarms 6 to 9 are filled: 5.6 at (1, 2) and
                       ' 5.9 at (3, 2) below, and 9.4 at (2, 1) above.
                       Assert.Equal("010|100|010", Filled())
                       ' Both readings below the alarm share one colour, while the reading above
                       ' it gets a different one.
                       Assert.Equal(Fill(1, 2), Fill(3, 2))
                       Assert.NotEqual(Fill(1, 2), Fill(2, 1))
                       Main.Btn_RangeView.RaiseClick()
                       ' Every reading is filled except the empty cell at (2, 3).
                       Assert.Equal("111|110|111", Filled())
                       ' 5.6 and 5.9, 6.5 and 7.1, 7.8, 8.2, 8.8 and 9.4: five bands from the lowest reading to the highest.
                       Assert.Equal({Fill(1, 2), Fill(3, 1), Fill(3, 3)}, {Fill(3, 2), Fill(2, 2), Fill(2, 1)})
                       ' The five cells are one from each band, in rising order of reading from
                       ' 5.6 to 8.8.
                       Assert.True(Graded({Fill(1, 2), Fill(3, 1), Fill(1, 1), Fill(1, 3), Fill(3, 3)}))
                       View.Cmb_Sheet.SelectedIndex = 1
                       ' Changing the sheet redraws the grid from the second sheet, whose last
                       ' cell has no reading.
                       Assert.Equal("8.0 7.5 7.7|6.9 9.6 8.1|7.3 7.0 ", Texts())
                   End Sub)
    End Sub

    <Fact>
    Public Sub ThePlanListShowsThePlansOfThePlanScreenWhenOpened()
        TestUI.Answer(TestUI.DataFile("plans.ipl"))
        TestUI.Run(Sub() Main.Btn_OpenIPCollection.RaiseClick())
        TestUI.Run(Sub()
                       TestUI.DropDown(Main.Cmb_InspectionPlans)
                       ' The opened collection is added after the plan the constructor opened; it
                       ' does not replace it.
                       Assert.Equal({"Tank 2 nozzles", "Pipe rack 7"}, Main.Cmb_InspectionPlans.Items.Cast(Of Object).Select(Function(Item) CStr(Item)))
                   End Sub)
        ' OK is queued for the confirmation that clearing asks for.
        TestUI.Answer(DialogResult.OK)
        TestUI.Run(Sub() Main.Btn_ClearLoadedPlans.RaiseClick())
        TestUI.Run(Sub()
                       TestUI.DropDown(Main.Cmb_InspectionPlans)
                       Assert.Empty(Main.Cmb_InspectionPlans.Items)
                       ' With no plan chosen, Display shows nothing new.
                       Main.Btn_Display.RaiseClick()
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheBlnMapColoursTheLossFromThePreviousReadings()
        TestUI.Run(Sub()
                       Main.Btn_BLNView.RaiseClick()
                       ' Each cell is previous minus current: 8.0 - 7.8 = 0.2 and 8.0 - 8.2 =
                       ' -0.2. A cell missing either its reading or its previous reading is left
                       ' empty, as at (2, 3) and (3, 2).
                       Assert.Equal("0.2 1.6 -0.2|0.1 0.9 |0.5  0.2", Texts())
                       Assert.Equal("111|110|101", Filled())
                       ' Bands of no loss, up to 10, 20 and over 20 per cent of the previous reading.
                       Assert.Equal({Fill(1, 1), Fill(1, 1), Fill(1, 1)}, {Fill(2, 1), Fill(3, 1), Fill(3, 3)})
                       ' The cells run from -0.2 (no loss) through 2.5% and 0.9 of 8.0 (about 11%)
                       ' to 1.6 of 7.2 (about 22%).
                       Assert.True(Graded({Fill(1, 3), Fill(1, 1), Fill(2, 2), Fill(1, 2)}))
                       Main.Btn_DataView.RaiseClick()
                       Assert.Equal("7.8 5.6 8.2|9.4 7.1 |6.5 5.9 8.8", Texts())
                   End Sub)
    End Sub

    <Fact>
    Public Sub SavedDataOpensAgainWithTheSameReadings()
        Dim Saved As String = Path.Combine(TestUI.NewFolder(), "data.ipl")
        ' Declared outside the lambda so the value captured inside TestUI.Run can be checked after
        ' it.
        Dim Before As String = ""
        TestUI.Answer(Saved)
        TestUI.Run(Sub()
                       Before = Flatten(InspectionPlans.First(Function(P) P.IsValid).Readings)
                       Main.Btn_SaveFile_IPOnly.RaiseClick()
                       ' Clearing the plans means the plan found after reopening can only have
                       ' come from the saved file.
                       TestUI.Forms().Frm_InspectionPlan.ClearPlans()
                   End Sub)
        TestUI.Answer(Saved)
        TestUI.Run(Sub()
                       Main.Btn_OpenIP.RaiseClick()
                       Dim Opened = Assert.Single(InspectionPlans.Where(Function(P) P.IsValid))
                       Assert.Equal(Before, Flatten(Opened.Readings))
                       ' The third row's missing previous reading comes back as "" in its place.
                       Assert.Equal({"7.0", "", "9.0"}, Opened.PreviousReadings(2))
                       Assert.Equal("7.8 5.6 8.2|9.4 7.1 |6.5 5.9 8.8", Texts())
                   End Sub)
        ' The flattened readings include A-scan data, so the comparison above also covered the
        ' waves.
        Assert.Contains("/250,200,150", Before)
    End Sub

    <Fact>
    Public Sub ExportToThePlanWritesTheShownReadingsBack()
        TestUI.Run(Sub()
                       ' The first valid plan is the one shown in the grid.
                       Dim Index As Integer = Array.FindIndex(InspectionPlans, Function(P) P.IsValid)
                       Dim Shown As String = Flatten(InspectionPlans(Index).Readings)
                       For Each Row As T_Reading() In InspectionPlans(Index).Readings
                           ' Array.Clear resets every reading to its default, so after the export
                           ' the readings can only have come from the grid.
                           Array.Clear(Row, 0, Row.Length)
                       Next
                       Main.Btn_ExportData.RaiseClick()
                       Assert.Equal(Shown, Flatten(InspectionPlans(Index).Readings))
                   End Sub)
    End Sub

    <Fact>
    Public Sub WorkbookExportAndMergeWriteTheReadingsInThePlanGrid()
        Dim Fresh As String = Path.Combine(TestUI.NewFolder(), "fresh.xlsx")
        Dim Merged As String = Path.Combine(TestUI.NewFolder(), "merged.xlsx")
        TestUI.Answer(Fresh)
        TestUI.Run(Sub()
                       Main.Btn_SaveIP.RaiseClick()
                       ' Saving the workbook also shows it in the plan view, with its button
                       ' checked; a second click hides it.
                       Assert.True(View.WBkView_Plan.Visible AndAlso Main.Btn_PlanView.Checked)
                       Main.Btn_PlanView.RaiseClick()
                       Assert.False(View.WBkView_Plan.Visible)
                   End Sub)
        Dim Book As IWorkbook = Factory.GetWorkbook(Fresh)
        ' Cells are zero-based and the readings start at row index 6 and column 1. The second
        ' sheet's second-row, second-column reading, 9.6, is therefore at Cells(7, 2).
        Assert.Equal({"N1 nozzle", "7.8", "5.6", "8.2", "9.6"}, {Book.Worksheets(0).Name, Book.Worksheets(0).Cells(6, 1).Text,
                     Book.Worksheets(0).Cells(6, 2).Text, Book.Worksheets(0).Cells(6, 3).Text, Book.Worksheets(1).Cells(7, 2).Text})
        ' Two readings are blanked and an unrelated cell F1 is filled, to show what the merge
        ' writes and what it leaves alone.
        Book.Worksheets(0).Cells(6, 1).Value = Nothing
        Book.Worksheets(1).Cells(7, 2).Value = Nothing
        Book.Worksheets(0).Cells(0, 5).Value = "kept"
        Book.SaveAs(Merged, FileFormat.OpenXMLWorkbook)
        TestUI.Answer(Merged)
        ' The merge runs under Russian culture, where the decimal separator is a comma.
        TestUI.InRussian(Sub() TestUI.Run(Sub() Main.Btn_SaveExcelFile.RaiseClick()))
        Book = Factory.GetWorkbook(Merged)
        ' The reading is written back as a number, not as text such as "7,8".
        Assert.IsType(Of Double)(Book.Worksheets(0).Cells(6, 1).Value)
        Assert.Equal({"7.8", "9.6", "kept"}, {Book.Worksheets(0).Cells(6, 1).Text, Book.Worksheets(1).Cells(7, 2).Text, Book.Worksheets(0).Cells(0, 5).Text})
    End Sub

    <Fact>
    Public Sub PointingAtAReadingWithAnAScanShowsIt()
        TestUI.Run(Sub()
                       Dim Thumb As Form = TestUI.Forms().WaveThumb
                       PointAt(1, 1)
                       Assert.True(Thumb.Visible)
                       PointAt(1, 2)
                       ' Moving from a cell with an A-scan to one without it hides the thumbnail
                       ' again.
                       Assert.False(Thumb.Visible)
                       PointAt(2, 2)
                       Assert.True(Thumb.Visible)
                       ' Leaving the grid hides the thumbnail, even when the last cell pointed at
                       ' had an A-scan.
                       Mouse("OnMouseLeave", EventArgs.Empty)
                       Assert.False(Thumb.Visible)
                   End Sub)
    End Sub

End Class
