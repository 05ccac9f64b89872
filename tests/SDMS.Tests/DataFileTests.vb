''' <summary>
''' Tests of the program's data-file commands, driven through its main window. Each test queues the
''' answer for the next file or folder dialog with TestUI.Answer, clicks a button or menu item
''' inside TestUI.Run, and then checks the tree of records, the PCDataFile slots or the messages
''' shown. Slots fill in the order files are opened, from 1 upward. Contents turns a slot into lines
''' of text, so two slots compare equal when their settings, notes and wave data match. An answer
''' must be queued before the action whose dialog takes it.
''' </summary>
Public Class DataFileTests

    Private ReadOnly Main As Frm_MainContainer = TestUI.MainWindow()

    ''' <summary>
    ''' xUnit builds a new instance for each test, so resetting the slots here lets every test count
    ''' on its first opened file landing in slot 1.
    ''' </summary>
    Public Sub New()
        TestUI.Run(Sub()
                       ReInitialise_PCData()
                       Main.RTab_Waveforms_display()
                   End Sub)
    End Sub

    Private Function Waveform() As Frm_Waveform
        Return TestUI.Forms().Frm_Waveform
    End Function

    ''' <summary>
    ''' The answer is queued before the click because the dialog that the click opens takes it as
    ''' the chosen file.
    ''' </summary>
    Private Sub OpenFile(ByVal FileName As String)
        TestUI.Answer(FileName)
        TestUI.Run(Sub() Main.Btn_FileOpen.RaiseClick())
    End Sub

    ''' <summary>Every setting, note and sample of a slot's valid records, as text.</summary>
    Friend Shared Function Contents(ByVal Slot As Integer) As List(Of String)
        Dim Lines As New List(Of String)
        ' Add records each setting as Name=Value and returns the setting unchanged to MapSettings.
        Dim Add As SettingMap = Function(Name As String, Setting As SettingType)
                                    Lines.Add(Name & "=" & Setting.Value)
                                    Return Setting
                                End Function
        ' Panels and Alogs both carry A-scan wave data, while DFDBScan records carry B-scan data.
        ' Invalid records are skipped, so they add no lines.
        For Each Record In PCDataFile(Slot).Panels.Concat(PCDataFile(Slot).Alogs).Where(Function(r) r.IsValid)
            MapSettings(Record, Add)
            Lines.Add(Record.AScanData.WaveData)
        Next
        For Each Record In PCDataFile(Slot).DFDBScan.Where(Function(r) r.IsValid)
            MapSettings(Record, Add)
            Lines.Add(Record.BScanData.WaveData)
        Next
        Return Lines
    End Function

    <Fact>
    Public Sub OpenListsTheFilesRecordsInTheTree()
        OpenFile(TestUI.DataFile("example.dfd"))
        TestUI.Run(Sub()
                       Dim FileNode = Waveform().Trv_Alogs.Nodes(0)
                       Assert.Equal("example", FileNode.Text)
                       Assert.Equal({"1 - Weld A1", "2 - Weld A2", "3 - Alog 3"}, FileNode.Nodes(0).Nodes.Select(Function(n) n.Text))
                       Assert.Equal({"1 - Weld A reference", "2 - Plate scan"}, FileNode.Nodes(1).Nodes.Select(Function(n) n.Text))
                       Assert.Equal({"1 - Corrosion map 1", "2 - Corrosion map 2"}, FileNode.Nodes(2).Nodes.Select(Function(n) n.Text))
                       Assert.Equal("A,1,1", FileNode.Nodes(0).Nodes(0).Tag)
                       Assert.Equal("2", PCDataFile(1).Alogs(1).DAC.mode.Value)
                       Assert.Equal("Range", PCDataFile(1).Alogs(1).CAL.Range.Tag)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SavedFromTheTreeAndOpenedAgainGivesTheSameRecords()
        ' Saving from the file node, Nodes(0), writes the whole file. When it is reopened it goes
        ' into slot 2, beside the original in slot 1.
        Dim Saved As String = Path.Combine(TestUI.NewFolder(), "copy.dfd")
        OpenFile(TestUI.DataFile("example.dfd"))
        TestUI.Answer(Saved)
        TestUI.Run(Sub()
                       Waveform().Trv_Alogs.SelectedNode = Waveform().Trv_Alogs.Nodes(0)
                       Waveform().CtxItem_SavePlan.PerformClick()
                   End Sub)
        OpenFile(Saved)
        TestUI.Run(Sub()
                       Assert.True(PCDataFile(2).IsLoaded)
                       Assert.Equal(Contents(1), Contents(2))
                       ' Counting the seven note labels shows that both slots really hold records,
                       ' because two empty slots would also compare equal.
                       Assert.Equal(7, Contents(1).Where(Function(Line) Line.StartsWith("Notes.Label=")).Count())
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheCurrentSettingsSlot()
        Dim Saved As String = Path.Combine(TestUI.NewFolder(), "current.dfd")
        TestUI.Run(Sub()
                       ' Slot 0 is the current-settings slot that Save writes. The saved file then
                       ' reopens into slot 1.
                       ReadDatafromFile(TestUI.DataFile("example.dfd"), 0)
                       Main.Display_SDMS3_HomePage()
                   End Sub)
        TestUI.Answer(Saved)
        TestUI.Run(Sub() Main.Btn_FileSave.RaiseClick())
        OpenFile(Saved)
        TestUI.Run(Sub() Assert.Equal(Contents(0), Contents(1)))
    End Sub

    <Fact>
    Public Sub MergeSaveWritesOneFileOfAllAndSaveAllAFilePerFileName()
        Dim Folder As String = TestUI.NewFolder()
        ' The copy has the .dfl extension but is saved by Save All as site2.dfd. Fourth shares the
        ' first file's name but has one label changed, so its records differ.
        Dim Second As String = Path.Combine(TestUI.NewFolder(), "site2.dfl")
        Dim Fourth As String = Path.Combine(TestUI.NewFolder(), "example.dfd")
        File.Copy(TestUI.DataFile("example.dfd"), Second)
        File.WriteAllText(Fourth, File.ReadAllText(TestUI.DataFile("example.dfd")).Replace("Label=Weld A1", "Label=Weld B1"))
        OpenFile(TestUI.DataFile("example.dfd"))
        OpenFile(Second)
        Dim Merged As String = Path.Combine(TestUI.NewFolder(), "merged.dfd")
        TestUI.Answer(Merged)
        TestUI.Run(Sub() Main.Btn_MergeSave.RaiseClick())
        OpenFile(Merged)
        TestUI.Run(Sub()
                       ' Each opened file has three valid alogs (see the tree test), so merging
                       ' two files gives 3 + 3 = 6.
                       Assert.Equal(6, PCDataFile(3).Alogs.Count(Function(r) r.IsValid))
                       ' The merge may store records in another order, so both sides are sorted
                       ' before they are compared.
                       Assert.Equal(Contents(1).Concat(Contents(2)).OrderBy(Function(l) l), Contents(3).OrderBy(Function(l) l))
                   End Sub)
        OpenFile(Fourth)
        TestUI.Answer(Folder)
        ' Slots now hold example, site2, merged and the modified example. That is four files but
        ' only three distinct names.
        TestUI.Run(Sub() Main.Btn_SaveAll.RaiseClick())
        Assert.Equal({"example.dfd", "merged.dfd", "site2.dfd"}, Directory.GetFiles(Folder).Select(Function(Saved) Path.GetFileName(Saved)).OrderBy(Function(Name) Name))
        ' The first and fourth files share a name, so both go into one file.
        TestUI.Run(Sub()
                       ReadDatafromFile(Path.Combine(Folder, "example.dfd"), 0)
                       ' Reading the shared file back into slot 0 must give the lines of slots 1
                       ' and 4 together.
                       Assert.Equal(Contents(1).Concat(Contents(4)).OrderBy(Function(l) l), Contents(0).OrderBy(Function(l) l))
                   End Sub)
    End Sub

    <Fact>
    Public Sub UnloadEmptiesTheSlotAndTheTree()
        OpenFile(TestUI.DataFile("example.dfd"))
        TestUI.Run(Sub()
                       Waveform().Trv_Alogs.SelectedNode = Waveform().Trv_Alogs.Nodes(0)
                       Waveform().CtxMI_Delete.PerformClick()
                       Assert.False(PCDataFile(1).IsLoaded)
                       Assert.False(PCDataFile(1).Alogs(1).IsValid)
                       Assert.Equal(0, Waveform().Trv_Alogs.Nodes.Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FilesThatCannotBeReadGiveTheirMessages()
        Dim Folder As String = TestUI.NewFolder()
        File.WriteAllText(Path.Combine(Folder, "notes.txt"), "text")
        File.WriteAllText(Path.Combine(Folder, "other.dfd"), "not a data file")
        OpenFile(Path.Combine(Folder, "notes.txt"))
        OpenFile(Path.Combine(Folder, "other.dfd"))
        ' Reading the folder path itself as a data file produces the third, open-error message.
        TestUI.Run(Sub() ReadDatafromFile(Folder, -2))
        Assert.Equal(3, TestUI.Messages.Count)
        Assert.Equal(Global.SDMS.My.Resources.RS_Unknown_File_Format, TestUI.Messages(0))
        Assert.StartsWith(Global.SDMS.My.Resources.RS_FileID_Error, TestUI.Messages(1))
        Assert.StartsWith(Global.SDMS.My.Resources.RS_FileOpenError, TestUI.Messages(2))
        ' None of the three failures loaded anything into slot 1.
        TestUI.Run(Sub() Assert.False(PCDataFile(1).IsLoaded))
    End Sub

    <Fact>
    Public Sub OpeningWithEverySlotInUseSaysSo()
        For Slot As Integer = 1 To MaxNumberofDFDFiles
            OpenFile(TestUI.DataFile("example.dfd"))
        Next
        ' Every slot is full by now. Comparing the whole message list shows that only the full
        ' message came and that the earlier opens raised none.
        OpenFile(TestUI.DataFile("example.dfd"))
        Assert.Equal({Global.SDMS.My.Resources.RS_FilesFullMessage}, TestUI.Messages)
    End Sub

End Class
