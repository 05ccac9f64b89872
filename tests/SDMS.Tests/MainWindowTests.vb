''' <summary>
''' Checks the main window on TestUI's user-interface thread. Each test takes the main form from
''' TestUI.MainWindow, which empties the recorded messages and the queued answers. It then does its
''' steps inside TestUI.Run, which brings failed assertions and handler exceptions back to the test.
''' A screen is identified by the name of the one visible control left in the main panel.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartShowsTheHomePageInTheMainPanel()
        Dim Main As Frm_MainContainer = TestUI.MainWindow()
        TestUI.Run(Sub()
                       Main.Display_SDMS3_HomePage()
                       ' Only visible children count, so screens kept hidden in the panel do not
                       ' affect the check.
                       Dim Shown = Main.Pnl_SDMS3MainControl.Controls.Cast(Of Control)().Where(Function(c) c.Visible).ToList()
                       Assert.Equal({"Frm_SDMS3HomePage"}, Shown.Select(Function(c) c.Name))
                       Assert.False(Main.RTab_Waveforms.Visible)
                   End Sub)
    End Sub

    <Theory>
    <InlineData("Btn_Transfer", "Frm_TransferView", "Rtab_Transfer")>
    <InlineData("Btn_Waveforms", "Frm_Waveform", "RTab_Waveforms")>
    <InlineData("Btn_InspectionPlans", "Frm_InspectionPlan", "RTab_AdvThickness")>
    <InlineData("Btn_InspectionData", "Frm_AdvThicknessDataView", "RTab_InspectionPView")>
    <InlineData("Btn_NumericThickness", "Frm_NumericThickness", "RTab_Thickness")>
    <InlineData("Btn_Upgrades", "Frm_UpdateFirmware", "RTab_Upgrades")>
    <InlineData("Btn_Licence", "Frm_LicenceEntry", "RTab_Options")>
    Public Sub EachHomePageButtonOpensItsScreenAndTab(ByVal Button As String, ByVal Screen As String, ByVal Tab As String)
        Dim Main As Frm_MainContainer = TestUI.MainWindow()
        TestUI.Run(Sub()
                       Main.Display_SDMS3_HomePage()
                       Dim Home As Form = Global.SDMS.My.MyProject.Forms.Frm_SDMS3HomePage
                       ' The buttons sit on the home page's first child control and are found
                       ' there by name; PerformClick runs their Click handlers.
                       CType(Home.Controls(0).Controls(Button), Button).PerformClick()
                       Dim Shown = Main.Pnl_SDMS3MainControl.Controls.Cast(Of Control)().Where(Function(c) c.Visible).ToList()
                       Assert.Equal({Screen}, Shown.Select(Function(c) c.Name))
                       ' Each ribbon tab is read by name through reflection, as a non-public
                       ' instance property of the main form.
                       Dim TabItem = CType(Main.GetType().GetProperty(Tab, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main), DevComponents.DotNetBar.RibbonTabItem)
                       Assert.True(TabItem.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingALanguageShowsTheProgramsMessagesInIt()
        Dim Main As Frm_MainContainer = TestUI.MainWindow()
        ' An empty text file is neither .dfd nor .dfl, so opening it brings up the unknown-format
        ' message.
        Dim Notes As String = Path.Combine(TestUI.NewFolder(), "notes.txt")
        File.WriteAllText(Notes, "")
        TestUI.Run(Sub() Assert.Equal(0, Main.cmb_Languages.SelectedIndex))
        For Each Language As Integer In {1, 0}
            ' No answers the restart prompt, so the program keeps running, and the path answers
            ' the open dialog. The format message then finds no queued answer and is closed with
            ' OK.
            TestUI.Answer(DialogResult.No, Notes)
            TestUI.Run(Sub()
                           Main.cmb_Languages.SelectedIndex = Language
                           Main.Btn_FileOpen.RaiseClick()
                       End Sub)
        Next
        TestUI.Run(Sub() Assert.Single(Main.Controls.OfType(Of DevComponents.DotNetBar.RibbonControl)()))
        ' Choosing index 1 and then index 0 gives the two messages in Russian and then in English,
        ' so the new language reaches the messages without a restart.
        Assert.Equal({"Новый язык будет включён после перезапуска программы. Перезапустить сейчас?",
                      "Неизвестный формат файла: выберите файл данных .dfd или .dfl.",
                      "The new language is used once the program restarts. Restart now?",
                      "Unknown file format: choose a .dfd or .dfl data file."}, TestUI.Messages)
    End Sub

End Class
