Imports System.Threading

''' <summary>
''' Talking to the instrument, against the instrument stand-in (stubs/Instrument) holding example.dfd on
''' one of two ports that socat links; each test starts its own pair on fresh /tmp names. The
''' tests run with LD_PRELOAD of stubs/Serial's library (test.sh), which socat and the stand-in
''' inherit.
''' </summary>
Public Class InstrumentTests
    Implements IDisposable

    Private ReadOnly Main As Frm_MainContainer = TestUI.MainWindow()
    ''' <summary>
    ''' The first 12 hex digits of a new Guid make the port names unique for each test instance; the
    ''' names are this plus "A" or "B".
    ''' </summary>
    Private ReadOnly Link As String = "/tmp/sdms-" & Guid.NewGuid().ToString("N").Substring(0, 12)
    ''' <summary>
    ''' Every process started, so that Dispose can stop them in reverse order.
    ''' </summary>
    Private ReadOnly Running As New List(Of Process)
    ''' <summary>What the stand-in printed: that it listens, then a line for each command with its store counts.</summary>
    Private ReadOnly Printed As New List(Of String)

    Public Sub New()
        TestUI.Run(Sub()
                       ReInitialise_PCData()
                       redimention_arrays()
                       Main.Display_SDMS3_HomePage()
                   End Sub)
        ' Clearing after the reset means each test's message checks see only its own messages.
        TestUI.Messages.Clear()
    End Sub

    ''' <summary>Starts the linked ports and the stand-in with Arguments after its port and file; returns the program's port.</summary>
    Private Function StartInstrument(ByVal ParamArray Arguments() As String) As String
        ' socat links two raw pseudo-terminals with echo off; the program uses the "A" end and the
        ' instrument the "B" end.
        Start("socat", "pty,raw,echo=0,link=" & Link & "A pty,raw,echo=0,link=" & Link & "B")
        ' The instrument opens the "B" link, so both links must exist before it starts.
        WaitFor(Function() File.Exists(Link & "A") AndAlso File.Exists(Link & "B"))
        Dim Exe As String = Path.Combine(Path.GetDirectoryName(GetType(InstrumentTests).Assembly.Location), "Instrument.exe")
        ' The instrument runs under mono with port "B" and the data file first, then any extra
        ' Arguments, such as a model type or a plan file.
        Dim Instrument As Process = Start("mono", String.Join(" ", {Exe, Link & "B", TestUI.DataFile("example.dfd")}.Concat(Arguments)))
        ' Output arrives on another thread, so it is added under the same lock that PrintedLines
        ' reads under.
        AddHandler Instrument.OutputDataReceived, Sub(s, e)
                                                      SyncLock Printed
                                                          If e.Data IsNot Nothing Then Printed.Add(e.Data)
                                                      End SyncLock
                                                  End Sub
        Instrument.BeginOutputReadLine()
        ' The first printed line says the instrument is listening; only then is port "A" returned.
        WaitFor(Function() PrintedLines().Count > 0)
        Return Link & "A"
    End Function

    Private Function Start(ByVal Program As String, ByVal Arguments As String) As Process
        ' UseShellExecute must be False for standard output to be redirected.
        Dim Started As Process = Process.Start(New ProcessStartInfo(Program, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Running.Add(Started)
        Return Started
    End Function

    Private Sub WaitFor(ByVal Condition As Func(Of Boolean))
        ' Polls every 50 ms for up to 10 seconds. The final Assert checks once more, so a timeout
        ' fails the test instead of passing silently.
        Dim Until As Date = Date.Now.AddSeconds(10)
        Do Until Condition() OrElse Date.Now > Until
            Thread.Sleep(50)
        Loop
        Assert.True(Condition())
    End Sub

    Private Function PrintedLines() As List(Of String)
        SyncLock Printed
            ' A copy, so callers can enumerate while the output handler keeps adding lines.
            Return Printed.ToList()
        End SyncLock
    End Function

    ''' <summary>The stand-in's line for Command, once it has printed it.</summary>
    Private Function PrintedFor(ByVal Command As String) As String
        ' Matching the command plus a space keeps "IDN" from matching a longer command that starts
        ' with it. Last gives the newest line when a command was sent more than once.
        WaitFor(Function() PrintedLines().Any(Function(Line) Line.StartsWith(Command & " ")))
        Return PrintedLines().Last(Function(Line) Line.StartsWith(Command & " "))
    End Function

    ''' <summary>Connects as a user does: the home page's connect button, then the port typed into the dialog.</summary>
    Private Sub Connect(ByVal Port As String)
        TestUI.Answer(Port)
        TestUI.Run(Sub() HomeButton("Btn_Connect").PerformClick())
    End Sub

    Private Function HomeButton(ByVal Name As String) As Button
        ' The home page's buttons live inside its first control and are looked up by name.
        Return CType(TestUI.Forms().Frm_SDMS3HomePage.Controls(0).Controls(Name), Button)
    End Function

    Private Function Transfer() As Frm_TransferView
        Return TestUI.Forms().Frm_TransferView
    End Function

    Private Function GroupNames(ByVal Tree As DevComponents.AdvTree.AdvTree) As IEnumerable(Of String)
        ' Top-level node texts, such as "Panels (2)".
        Return Tree.Nodes.Select(Function(Group) Group.Text)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the port in the program first means port "A" is released before its processes
        ' are killed.
        TestUI.Run(Sub() Close_Comms(False))
        ' The stand-in goes first, so that it is not left reading a port whose link is gone.
        For Each Started As Process In Enumerable.Reverse(Running)
            If Not Started.HasExited Then Started.Kill()
            ' WaitForExit makes sure each process has gone before its links are deleted.
            Started.WaitForExit()
        Next
        ' socat, killed, leaves its links behind.
        File.Delete(Link & "A")
        File.Delete(Link & "B")
    End Sub

    <Fact>
    Public Sub ConnectReadsTheModelTypeAndAPortThatCannotBeOpenedSaysSo()
        ' A port name with no link behind it fails to open and records RS_PortOpenError followed
        ' by the name.
        Connect(Link & "-none")
        ' The extra argument "3" shows up as the model type read on connect.
        Connect(StartInstrument("3"))
        TestUI.Run(Sub()
                       Assert.Equal(3, Ref_Info_DFD.Modeltype)
                       Assert.True(Main.Get_DFDConnected_State())
                   End Sub)
        Assert.Equal({Global.SDMS.My.Resources.RS_PortOpenError & " " & Link & "-none", Global.SDMS.My.Resources.RS_NewUnitConnect & " 3"},
                     TestUI.Messages)
    End Sub

    <Fact>
    Public Sub CurrentSettingsComeIntoSlotZero()
        Connect(StartInstrument())
        TestUI.Run(Sub()
                       Main.RTab_Waveforms_display()
                       Main.Btn_Current_Settings.RaiseClick()
                       ' The same file is read into slot 1 as a reference for the data read into
                       ' slot 0.
                       ReadDatafromFile(TestUI.DataFile("example.dfd"), 1)
                       Assert.Equal("Current Settings", PCDataFile(0).Filename)
                       Assert.Equal(PCDataFile(1).Alogs(1).AScanData.WaveData, PCDataFile(0).Alogs(1).AScanData.WaveData)
                       Assert.Equal("1 - Weld A1", TestUI.Forms().Frm_Waveform.Trv_Alogs.Nodes(0).Nodes(0).Nodes(0).Text)
                       TestUI.Forms().Frm_Waveform.PerformLayout()
                       Assert.True(TestUI.Forms().Frm_Waveform.PBtn_BScans.Visible)
                   End Sub)
        Assert.StartsWith("ALM -> ACK", PrintedFor("ALM"))
        ' Skip(1) passes over the listening line; the instrument then saw exactly these four
        ' commands, in this order.
        Assert.Equal({"IDN", "ARM", "CUR", "ALM"}, PrintedLines().Skip(1).Select(Function(Line) Line.Split(" "c)(0)))
    End Sub

    <Fact>
    Public Sub QuickDownloadReadsTheInstrumentsStoresIntoSlotZero()
        Connect(StartInstrument())
        TestUI.Run(Sub()
                       Main.Rtab_Transfer_display(1)
                       Main.Btn_QuickDownload.RaiseClick()
                       ReadDatafromFile(TestUI.DataFile("example.dfd"), 1)
                       ' Slot 0, filled from the instrument, matches slot 1, read directly from
                       ' the file.
                       Assert.Equal(DataFileTests.Contents(1), DataFileTests.Contents(0))
                       Assert.Equal("Quick download", PCDataFile(0).Filename)
                       Assert.Equal("Plate scan", Panels(2).Notes.Label.Value)
                       Assert.Equal({"Panels (2)", "Alogs (3)", "B-scans (2)"}, GroupNames(Transfer().Trv_DFD))
                       Assert.Equal("3 - Alog 3", Transfer().Trv_PC.Nodes(1).Nodes(2).Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub QuickDownloadOfPlansFillsThePlansThatAreNotValid()
        Dim NoReadings As String = Path.Combine(TestUI.NewFolder(), "noreadings.ipl")
        ' Singleline lets ".*" span lines, so everything from the first "<Readings>" to the last
        ' "</Readings>" is removed.
        File.WriteAllText(NoReadings, Text.RegularExpressions.Regex.Replace(File.ReadAllText(TestUI.DataFile("plans.ipl")), "<Readings>.*</Readings>", "", Text.RegularExpressions.RegexOptions.Singleline))
        Connect(StartInstrument(NoReadings))
        TestUI.Run(Sub()
                       Redimention_InspectionPlans()
                       ' A valid PC plan in slot 0 shows that the download fills only slots that
                       ' are not valid.
                       InspectionPlans(0) = New T_InspectionPlan With {.IsValid = True, .Readings = New T_Reading()() {}}
                       InspectionPlans(0).ISP_Settings.Location_ID = "On the PC"
                       HomeButton("Btn_TransferPlans").PerformClick()
                       Main.Btn_QuickDownload.RaiseClick()
                       Assert.Equal({"On the PC", "Pipe rack 7"}, InspectionPlans.Where(Function(Plan) Plan.IsValid).Select(Function(Plan) Plan.ISP_Settings.Location_ID))
                       Assert.Equal({"Inspection plans (1)"}, GroupNames(Transfer().Trv_DFD))
                       Assert.Equal({"Inspection plans (2)"}, GroupNames(Transfer().Trv_PC))
                       Assert.Equal(2, TestUI.Forms().Frm_InspectionPlan.LstView_Inspections.Items.Count)
                       ' The downloaded plan arrives with readings for 2 rows.
                       Assert.Equal(2, InspectionPlans(1).Readings.Length)
                   End Sub)
        Assert.Equal({"Connected to the instrument, model type 5"}, TestUI.Messages)
    End Sub

    <Fact>
    Public Sub DeletingAllPanelsDeletesThemOnTheInstrument()
        Connect(StartInstrument())
        ' OK is queued for the delete confirmation.
        TestUI.Answer(DialogResult.OK)
        TestUI.Run(Sub()
                       Main.Rtab_Transfer_display(1)
                       Main.Btn_QuickDownload.RaiseClick()
                       Main.Btn_DeleteAllPanels.RaiseClick()
                       Assert.False(Panels(1).IsValid)
                       Assert.Equal({"Panels (0)", "Alogs (3)", "B-scans (2)"}, GroupNames(Transfer().Trv_DFD))
                   End Sub)
        ' After the delete, the instrument reports no panels and unchanged counts for its other
        ' stores.
        Assert.Equal("DPA -> ACK: panels 0, alogs 3, bscans 2, plans 0", PrintedFor("DPA"))
    End Sub

    <Fact>
    Public Sub TheInstrumentRefusesALicenceKey()
        Connect(StartInstrument())
        TestUI.Run(Sub()
                       Main.RTab_Licence_Display()
                       TestUI.Forms().Frm_LicenceEntry.Txt_Licencekey.Text = "ABCD-1234"
                       TestUI.Forms().Frm_LicenceEntry.OK_Button.PerformClick()
                   End Sub)
        Assert.Equal("Error Licence :- ABCD-1234 Not Accepted", TestUI.Messages.Last())
        ' The key is sent after the prefix "WZE", and the instrument answers NAK.
        Assert.StartsWith("WZEABCD-1234 -> NAK", PrintedFor("WZEABCD-1234"))
    End Sub

    <Fact>
    Public Sub ClearingThePCsPanelsKeepsItsOtherStores()
        TestUI.Run(Sub()
                       ' No instrument is connected; the file is read straight into slot 0.
                       ReadDatafromFile(TestUI.DataFile("example.dfd"), 0)
                       Main.Rtab_Transfer_display(1)
                       Main.Btn_Clear_PC_Panels.RaiseClick()
                       Assert.False(PCDataFile(0).Panels.Any(Function(Record) Record.IsValid))
                       ' Only the panels are cleared; the alog and B-scan counts stay as they
                       ' were.
                       Assert.Equal({"Panels (0)", "Alogs (3)", "B-scans (2)"}, GroupNames(Transfer().Trv_PC))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CloseCommsClosesThePort()
        Connect(StartInstrument())
        TestUI.Run(Sub()
                       Close_Comms(False)
                       Assert.False(Main.Get_DFDConnected_State())
                       ' With the port closed, write_com returns "" for IDN.
                       Assert.Equal("", write_com("IDN", "", False, False, 0, False, vbCr))
                   End Sub)
    End Sub

End Class
