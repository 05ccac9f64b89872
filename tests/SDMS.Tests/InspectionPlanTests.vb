''' <summary>
''' Drives the inspection plan wizard and the plan imports and exports through the main window and
''' Frm_InspectionPlan, checking the global InspectionPlans entries they leave behind. Each test
''' starts from the constructor's state: the thickness display is shown and every plan is cleared.
''' The current wizard page is read from which PanelEx in Pnl_Background is visible. A file or
''' dialog answer is queued with TestUI.Answer before the click that asks for it, and refusals are
''' read back from TestUI.Messages. Several checks run under Russian culture, where numbers are
''' shown with a decimal comma.
''' </summary>
Public Class InspectionPlanTests

    Private ReadOnly Main As Frm_MainContainer = TestUI.MainWindow()
    Private Plans As Frm_InspectionPlan

    Public Sub New()
        TestUI.Run(Sub()
                       Plans = TestUI.Forms().Frm_InspectionPlan
                       Main.RTab_Thickness_Display()
                       ' Clearing here lets each test expect exactly the plans it creates itself.
                       Plans.ClearPlans()
                   End Sub)
    End Sub

    Private Function ShownPage() As String
        ' Names of the visible pages, joined by commas. It gives "" once the wizard is closed, and
        ' would give "A,B" if two pages showed at once.
        Return String.Join(",", Plans.Pnl_Background.Controls.OfType(Of DevComponents.DotNetBar.PanelEx)().Where(Function(P) P.Visible).Select(Function(P) P.Name))
    End Function

    Private Function ValidPlans() As List(Of T_InspectionPlan)
        ' Only entries marked IsValid count as plans in these checks.
        Return InspectionPlans.Where(Function(P) P.IsValid).ToList()
    End Function

    <Fact>
    Public Sub TheWizardMakesA2DPlanWithAlarmsAndCustomLabels()
        TestUI.Run(Sub()
                       Main.Btn_Generate_IP.RaiseClick()
                       Assert.Equal("WZR_IPSettings", ShownPage())
                       Plans.Txt_Location_ID.Text = "Boiler drum"
                       Plans.Txt_GridRows.Text = "3"
                       Plans.Txt_GridColumns.Text = "4"
                       Plans.Chk_AlarmEnabled.Checked = True
                       ' Ticking the alarm box is what enables the alarm fields.
                       Assert.True(Plans.Txt_AlarmMin.Enabled)
                       Plans.Txt_AlarmMin.Text = "6.5"
                       Plans.Txt_AlarmMax.Text = "12"
                       Plans.Btn_Wzr_IPSettings_Next.PerformClick()
                       Plans.Txt_Note1.Text = "Scaffold needed"
                       Plans.Btn_Wzr_Notes_Next.PerformClick()
                       Assert.Equal("WZR_CustomLebels", ShownPage())
                       ' One header row plus a row for each of the 4 columns.
                       Assert.Equal(5, Plans.Grd_ColumnText.Rows.Count)
                       Plans.Grd_RowText(1, 1) = "Top"
                       Plans.Grd_ColumnText(4, 1) = "East"
                       ' Going back to the notes page and forward again keeps the labels already
                       ' edited.
                       Plans.Btn_Wzr_CustomLebels_Back.PerformClick()
                       Assert.Equal("WZR_IPNotes", ShownPage())
                       Plans.Btn_Wzr_Notes_Next.PerformClick()
                       Plans.Btn_Wzr_CustomLabels_Next.PerformClick()
                       Assert.Equal("WZR_InspectionPLan", ShownPage())
                       Dim Shown As SpreadsheetGear.IRange = Plans.WkBook_CylanexInspectionPlan.ActiveWorkbook.Worksheets(0).Cells
                       ' Column labels sit on row index 5, with the fourth column at index 4.
                       Assert.Equal("East", Shown(5, 4).Text)
                       Plans.Btn_ConfirmPlan.RaiseClick()
                       ' Confirming closes every wizard page.
                       Assert.Equal("", ShownPage())
                       Dim Plan = Assert.Single(ValidPlans())
                       Assert.Equal({"Boiler drum", "3", "4"}, {Plan.ISP_Settings.Location_ID, CStr(Plan.ISP_Settings.Rows), CStr(Plan.ISP_Settings.Columns)})
                       Assert.True(Plan.ISP_Settings.AlarmsOn)
                       Assert.Equal(6.5, Plan.ISP_Settings.AlarmMin)
                       ' Labels left unedited default to numbers for rows and letters for columns.
                       Assert.Equal({"Top", "2", "3"}, Plan.ISP_Settings.RowLabels)
                       Assert.Equal({"A", "B", "C", "East"}, Plan.ISP_Settings.ColumnLabels)
                       Assert.Equal("Scaffold needed", Plan.ISP_Settings.Notes(0))
                       ' Readings holds one array for each of the 3 grid rows.
                       Assert.Equal(3, Plan.Readings.Length)
                       Plans.LstView_Inspections.Items(0).Selected = True
                       Assert.Equal("Boiler drum", Plans.Txt_PlanName.Text)
                       ' Selecting the list entry fills the detail fields, where Txt_AlarmH shows
                       ' the upper alarm.
                       Assert.Equal("12", Plans.Txt_AlarmH.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RowsOrColumnsThatAreNotNumbersAreRefused()
        TestUI.Run(Sub()
                       Plans.Create_New_IP()
                       Plans.Txt_GridRows.Text = "three"
                       Plans.Txt_GridColumns.Text = "4"
                       ' Both "three" and the column count "0" are refused, and each refused Next
                       ' adds one message and stays on the settings page.
                       Plans.Btn_Wzr_IPSettings_Next.PerformClick()
                       Plans.Txt_GridRows.Text = "3"
                       Plans.Txt_GridColumns.Text = "0"
                       Plans.Btn_Wzr_IPSettings_Next.PerformClick()
                       Assert.Equal("WZR_IPSettings", ShownPage())
                       Plans.Cmb_GridMode.SelectedIndex = 0
                       ' This grid mode disables the column count, so the next Next passes even
                       ' though it still reads "0".
                       Assert.False(Plans.Txt_GridColumns.Enabled)
                       Plans.Btn_Wzr_IPSettings_Next.PerformClick()
                       Assert.Equal("WZR_IPNotes", ShownPage())
                       Plans.Btn_Wrz_Notes_Cancel.PerformClick()
                       Assert.Equal("", ShownPage())
                       ' Cancelling closes the wizard and empties the settings fields.
                       Assert.Equal("", Plans.Txt_GridRows.Text)
                   End Sub)
        ' Exactly two messages are recorded, one for each refused Next and none for the accepted
        ' one.
        Assert.Equal({Global.SDMS.My.Resources.RS_RowCol_Error_Message, Global.SDMS.My.Resources.RS_RowCol_Error_Message}, TestUI.Messages)
    End Sub

    ''' <summary>Makes a 2 by 3 plan with the wizard, alarms 3.65 to 9.35, its previous readings taken from the range B7:D8 of plan.xlsx.</summary>
    Private Sub MakePlanWithReadingsFromASheet()
        TestUI.Run(Sub()
                       Plans.Create_New_IP()
                       Plans.Txt_GridRows.Text = "2"
                       Plans.Txt_GridColumns.Text = "3"
                       Plans.Chk_AlarmEnabled.Checked = True
                       Plans.Txt_AlarmMin.Text = "3.65"
                       Plans.Txt_AlarmMax.Text = "9.35"
                       ' Ticking previous readings adds the previous-readings page after the
                       ' labels page.
                       Plans.Chk_Previous_Readings.Checked = True
                       Plans.Btn_Wzr_IPSettings_Next.PerformClick()
                       Plans.Btn_Wzr_Notes_Next.PerformClick()
                       Plans.Btn_Wzr_CustomLabels_Next.PerformClick()
                       Assert.Equal("WZR_Previous_Readings", ShownPage())
                   End Sub)
        TestUI.Answer(TestUI.DataFile("plan.xlsx"))
        TestUI.Run(Sub()
                       Plans.Btn_LoadSheel.PerformClick()
                       Plans.Btn_Select_Range.PerformClick()
                       ' Before a range is chosen, the field shows the sheet's current selection.
                       Assert.Equal("$A$1", Plans.Txt_SelectionRange.Text)
                       ' B7:D8 is 2 rows by 3 columns, the same shape as the plan grid.
                       Plans.Txt_SelectionRange.Text = "B7:D8"
                       Plans.Btn_Add_to_Plan.PerformClick()
                       Plans.Btn_Wzr_Previous_Next.PerformClick()
                       Plans.Btn_ConfirmPlan.RaiseClick()
                   End Sub)
    End Sub

    <Fact>
    Public Sub PreviousReadingsComeFromASelectedRangeOfASheet()
        MakePlanWithReadingsFromASheet()
        ' Readings keep the workbook's text, so the third value is "8", not "8.0".
        TestUI.Run(Sub() Assert.Equal({"8.1", "8.2", "8"}, Assert.Single(ValidPlans()).PreviousReadings(0)))
    End Sub

    <Fact>
    Public Sub WorkbookNumbersReadTheSameInRussian()
        Dim Saved As String = Path.Combine(TestUI.NewFolder(), "russian.xlsx")
        TestUI.InRussian(
            Sub()
                MakePlanWithReadingsFromASheet()
                TestUI.Run(Sub()
                               Plans.LstView_Inspections.Items(0).Selected = True
                               Plans.CtxItem_RecallPlan.PerformClick()
                               ' The recalled wizard shows the alarms with a decimal point even
                               ' under Russian culture. The details box checked below shows
                               ' "3,65".
                               Assert.Equal({"3.65", "9.35"}, {Plans.Txt_AlarmMin.Text, Plans.Txt_AlarmMax.Text})
                               Plans.Btn_Wzr_IPSettings_Next.PerformClick()
                               Plans.Btn_Wzr_Notes_Next.PerformClick()
                               Plans.Btn_Wzr_CustomLabels_Next.PerformClick()
                               Plans.Btn_Wzr_Previous_Next.PerformClick()
                               Plans.Btn_ConfirmPlan.RaiseClick()
                               ' A single valid plan after confirming shows that the recall
                               ' replaced the plan rather than adding a second one.
                               Dim Recalled = Assert.Single(ValidPlans())
                               Assert.Equal({3.65, 9.35}, {Recalled.ISP_Settings.AlarmMin, Recalled.ISP_Settings.AlarmMax})
                               Plans.LstView_Inspections.Items(0).Selected = True
                               Assert.Equal("3,65", Plans.Txt_AlarmL.Text)
                           End Sub)
                TestUI.Answer(Saved)
                TestUI.Run(Sub() Main.Btn_SaveExcel.RaiseClick())
                ' Under Russian culture the saved reading is still a number, not text.
                Assert.IsType(Of Double)(SpreadsheetGear.Factory.GetWorkbook(Saved).Worksheets(0).Cells(6, 1).Value)
                TestUI.Answer(Saved)
                TestUI.Run(Sub() Main.Btn_Think_importIP.RaiseClick())
                TestUI.Answer(TestUI.DataFile("lansara.xlsx"))
                TestUI.Run(Sub() Main.Btn_ImportLansara.RaiseClick())
                TestUI.Run(Sub()
                               ' The order follows the loads: the wizard's plan, the plan imported
                               ' back from the saved workbook, then the lansara.xlsx plan.
                               Dim Imported = ValidPlans()
                               Assert.Equal({"8.1", "8.2", "8"}, Imported(0).PreviousReadings(0))
                               Assert.Equal({3.65, 9.35}, {Imported(1).ISP_Settings.AlarmMin, Imported(1).ISP_Settings.AlarmMax})
                               Assert.Equal({"8.1", "8.2", "8"}, Imported(1).PreviousReadings(0))
                               Assert.Equal("11.5", Imported(2).PreviousReadings(1)(0))
                               Assert.Equal(10.5, Imported(2).ISP_Settings.AlarmMin)
                           End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub APlanCollectionSavedAndOpenedAgainGivesTheSamePlans()
        Dim Saved As String = Path.Combine(TestUI.NewFolder(), "copy.ipl")
        TestUI.Answer(TestUI.DataFile("plans.ipl"))
        ' This import of plans.ipl gives a single valid plan.
        TestUI.Run(Sub() Main.Btn_ImportSonatest.RaiseClick())
        Dim Before As String = ""
        ' Captured here and checked at the end, outside TestUI.Run.
        TestUI.Run(Sub() Before = Assert.Single(ValidPlans()).ISP_Settings.Location_ID)
        TestUI.Answer(Saved)
        TestUI.Run(Sub()
                       Main.Btn_SaveIPCollection.RaiseClick()
                       Plans.ClearPlans()
                       Assert.Empty(ValidPlans())
                   End Sub)
        TestUI.Answer(Saved)
        TestUI.Run(Sub()
                       ' Opening the collection also fills the main window's plan list.
                       Main.Btn_OpenCollection.RaiseClick()
                       Dim Plan = Assert.Single(ValidPlans())
                       Assert.Equal("Pipe rack 7", Plan.ISP_Settings.Location_ID)
                       Assert.Equal("8.1", Plan.Readings(0)(0).Value)
                       Assert.Equal({"Pipe rack 7"}, Main.Cmb_InspectionPlans.Items.Cast(Of Object).Select(Function(Item) CStr(Item)))
                   End Sub)
        Assert.Equal("Pipe rack 7", Before)
    End Sub

    <Fact>
    Public Sub WorkbookImportsAndExportGiveThePlan()
        Dim Saved As String = Path.Combine(TestUI.NewFolder(), "saved.xlsx")
        Dim AllOn As String = Path.Combine(TestUI.NewFolder(), "allon.ipl")
        ' Switches on the PreviousReadings and SequenceTest flags by text replacement, so the
        ' round trip has every option set.
        File.WriteAllText(AllOn, File.ReadAllText(TestUI.DataFile("plans.ipl")).Replace("<PreviousReadings>false<", "<PreviousReadings>true<").Replace("<SequenceTest>false<", "<SequenceTest>true<"))
        TestUI.Answer(AllOn)
        TestUI.Run(Sub() Main.Btn_OpenIPCollection.RaiseClick())
        TestUI.Answer(Saved)
        TestUI.Run(Sub()
                       ' The first list entry is selected before the workbook save.
                       Plans.LstView_Inspections.Items(0).Selected = True
                       Main.Btn_SaveExcel.RaiseClick()
                   End Sub)
        TestUI.Answer(Saved)
        TestUI.Run(Sub() Main.Btn_Think_importIP.RaiseClick())
        TestUI.Answer(TestUI.DataFile("plan.xlsx"))
        TestUI.Run(Sub() Main.Btn_Think_importIP.RaiseClick())
        TestUI.Answer(TestUI.DataFile("lansara.xlsx"))
        TestUI.Run(Sub()
                       Main.Btn_ImportLansara.RaiseClick()
                       ' Importing lansara.xlsx first asks for a thickness measurement count;
                       ' Btn_ThicknessMEA_Set applies it.
                       Assert.Equal("Wzr_Import_IP", ShownPage())
                       Plans.Txt_Thickness_MEA.Text = "3"
                       Plans.Btn_ThicknessMEA_Set.PerformClick()
                       Dim Imported = ValidPlans()
                       ' Four plans, in load order: the opened collection, the saved workbook,
                       ' plan.xlsx and lansara.xlsx.
                       Assert.Equal(4, Imported.Count)
                       Assert.Equal(Imported(0).ISP_Settings.ColumnLabels, Imported(1).ISP_Settings.ColumnLabels)
                       Assert.Equal(Imported(0).PreviousReadings(1), Imported(1).PreviousReadings(1))
                       ' The flags switched on in the edited file survive the save and the import
                       ' back.
                       Assert.Equal({True, True, True}, {Imported(1).ISP_Settings.AlarmsOn, Imported(1).ISP_Settings.PreviousReadings, Imported(1).ISP_Settings.SequenceTest})
                       Assert.Equal({"0 deg", "120 deg", "240 deg"}, Imported(2).ISP_Settings.ColumnLabels)
                       Assert.True(Imported(2).ISP_Settings.AlarmsOn)
                       With Imported(3)
                           Assert.Equal({"Tank 4 shell", "R1,R2,R3", "North,East,South,West"},
                                        {.ISP_Settings.Location_ID, String.Join(",", .ISP_Settings.RowLabels), String.Join(",", .ISP_Settings.ColumnLabels)})
                           Assert.Equal("11.5", .PreviousReadings(1)(0))
                           Assert.Equal(10.5, .ISP_Settings.AlarmMin)
                           ' The count comes from the 3 typed into Txt_Thickness_MEA.
                           Assert.Equal(3, .ISP_Settings.ThicknessMeasurements)
                       End With
                   End Sub)
    End Sub

End Class
