Imports System.Text.RegularExpressions
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

''' <summary>
''' The Word reports of the waveform screen, written by the Word stand-in: alog 1 of example.dfd
''' ("Weld A1") is dropped on viewport 1 first, as the file tree does.
''' </summary>
Public Class WordReportTests

    ''' <summary>
    ''' MainWindow runs for each test instance, so Messages starts empty for the checks below.
    ''' </summary>
    Private ReadOnly Main As Frm_MainContainer = TestUI.MainWindow()

    Public Sub New()
        TestUI.Run(Sub()
                       ReInitialise_PCData()
                       ReadDatafromFile(TestUI.DataFile("example.dfd"), 1)
                       Main.RTab_Waveforms_display()
                       TestUI.DropOnWaveform("A,1,1", New Drawing.Point(300, 200))
                   End Sub)
    End Sub

    ''' <summary>The text of each table row of a .docx, its cells joined by "=".</summary>
    Private Shared Function Rows(ByVal Doc As WordprocessingDocument) As List(Of String)
        ' Each row's cells are joined by =, so a row with the cells Range and 100.0 reads
        ' Range=100.0, the form the settings checks expect.
        Return Doc.MainDocumentPart.Document.Body.Descendants(Of W.TableRow)().Select(Function(r) String.Join("=", r.Elements(Of W.TableCell)().Select(Function(c) c.InnerText))).ToList()
    End Function

    ''' <summary>Checks a report of alog 1: its notes, and its settings as the screen turns them into words.</summary>
    Private Shared Sub AssertHoldsTheRecord(ByVal Text As String, ByVal Settings As List(Of String))
        Assert.Contains("Inspection report", Text)
        Assert.Contains("Label: Weld A1", Text)
        Assert.Contains("Location: Pipe 3 north", Text)
        Assert.Contains("Notes: Root indication at 24.8 mm, recheck after grinding the cap", Text)
        Assert.Contains("Range=100.0", Settings)
        Assert.Contains("Detector=Full Rectification", Settings)
        Assert.Contains("Gate 1 Start=20", Settings)
        ' A row ending in = has an empty value cell, as Range= would, and none may occur.
        Assert.DoesNotContain(Settings, Function(Row) Row.EndsWith("="))
    End Sub

    <Fact>
    Public Sub ExportThenCloseSavesTheRecordsPictureNotesAndSettings()
        Dim Saved As String = Path.Combine(TestUI.NewFolder(), "report.docx")
        TestUI.Run(Sub() Main.Btn_ExportDocument.RaiseClick())
        ' The path is queued only after export returns, so it answers the save dialog that the
        ' close opens.
        TestUI.Answer(Saved)
        TestUI.Run(Sub() Main.Btn_CloseDocument.RaiseClick())
        Assert.Empty(TestUI.Messages)
        Using Doc As WordprocessingDocument = WordprocessingDocument.Open(Saved, False)
            ' One image part and one drawing mean the viewport picture appears exactly once.
            Assert.Single(Doc.MainDocumentPart.ImageParts)
            Assert.Single(Doc.MainDocumentPart.Document.Body.Descendants(Of W.Drawing)())
            AssertHoldsTheRecord(Doc.MainDocumentPart.Document.Body.InnerText, Rows(Doc))
        End Using
    End Sub

    <Fact>
    Public Sub QuickPrintPrintsTheReportAndQuickWebSavesItAsAPage()
        Dim PrintOut As String = Path.Combine(Path.GetTempPath(), "WordPrintOut")
        ' Files already in the print folder are noted first, so the new report is found by
        ' difference; Single fails unless exactly one file appeared.
        Dim Before As String() = If(Directory.Exists(PrintOut), Directory.GetFiles(PrintOut), {})
        TestUI.Run(Sub() Main.Btn_QuickPrint.RaiseClick())
        Using Doc As WordprocessingDocument = WordprocessingDocument.Open(Directory.GetFiles(PrintOut).Except(Before).Single(), False)
            Assert.Single(Doc.MainDocumentPart.ImageParts)
            AssertHoldsTheRecord(Doc.MainDocumentPart.Document.Body.InnerText, Rows(Doc))
        End Using

        Dim Page As String = Path.Combine(TestUI.NewFolder(), "report.htm")
        TestUI.Answer(Page)
        TestUI.Run(Sub() Main.Btn_QuickWeb.RaiseClick())
        Dim Html As String = File.ReadAllText(Page)
        ' Each lazy match is one table row on a single line. Cell borders become = and the
        ' remaining tags are stripped, so the cells Range and 100.0 give Range=100.0.
        Dim HtmlRows = Regex.Matches(Html, "<tr>(.*?)</tr>").Cast(Of Match)().Select(Function(m) Regex.Replace(m.Groups(1).Value.Replace("</td><td>", "="), "<[^>]+>", ""))
        AssertHoldsTheRecord(Html, HtmlRows.ToList())
        ' The page's picture is saved as the only file in report_files beside the page, and the
        ' page links to it by a relative path.
        Dim Picture As String = Directory.GetFiles(Path.Combine(Path.GetDirectoryName(Page), "report_files")).Single()
        Assert.Contains("<img src=""report_files/" & Path.GetFileName(Picture) & """", Html)
        Assert.Empty(TestUI.Messages)
    End Sub

End Class
