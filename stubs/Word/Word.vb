' Stand-in for Microsoft Word's automation object "Word.Application" (Word is a host program
' that can't be had here). The program drives Word late-bound through
' CreateObject("Word.Application"); this library has only the members it calls and writes what it
' is given to real files: SaveAs writes a .docx (DocumentFormat.OpenXml: the paragraphs, the
' pictures, the tables) or, in the HTML format, an .htm page with its pictures copied beside it;
' PrintOut "prints" by writing the document as a new .docx into the folder WordPrintOut of the
' temporary folder; Visible is a stored value. Its ranges insert at the end of the document, which
' is where the program puts every part of its reports.
Imports System.Runtime.InteropServices
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing
Imports A = DocumentFormat.OpenXml.Drawing
Imports DW = DocumentFormat.OpenXml.Drawing.Wordprocessing
Imports PIC = DocumentFormat.OpenXml.Drawing.Pictures

Namespace Word

    ''' <summary>Word itself: its open documents and whether its window shows.</summary>
    <ProgId("Word.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Documents As New Documents

        ''' <summary>Ends Word: its documents are closed unsaved.</summary>
        Public Sub Quit(Optional ByVal SaveChanges As Object = Nothing)
            Documents.Items.Clear()
        End Sub
    End Class

    ''' <summary>The open documents.</summary>
    Public Class Documents
        Friend ReadOnly Items As New List(Of Document)

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        ''' <summary>A new document of one empty paragraph.</summary>
        Public Function Add() As Document
            Dim Doc As New Document(Me)
            Items.Add(Doc)
            Return Doc
        End Function
    End Class

    ''' <summary>Text with its bold and size, or a picture (its bytes, type and size in pixels).</summary>
    Friend Class Run
        Friend Text As String = ""
        Friend Bold As Boolean
        Friend Size As Single = 11
        Friend Picture As Byte()
        Friend MimeType As String
        Friend Width As Integer
        Friend Height As Integer
    End Class

    Friend Class Paragraph
        Friend ReadOnly Runs As New List(Of Run)
    End Class

    ''' <summary>A document: its paragraphs and tables in order.</summary>
    Public Class Document
        Private Const WdFormatHTML As Integer = 8
        Private ReadOnly Owner As Documents
        Friend ReadOnly Parts As New List(Of Object) From {New Paragraph}

        Friend Sub New(ByVal Owner As Documents)
            Me.Owner = Owner
        End Sub

        ''' <summary>The whole document.</summary>
        Public ReadOnly Property Content As Range
            Get
                Return New Range(Me, Nothing, Parts.OfType(Of Paragraph)().SelectMany(Function(p) p.Runs).ToList())
            End Get
        End Property

        Public ReadOnly Property InlineShapes As InlineShapes
            Get
                Return New InlineShapes(Me)
            End Get
        End Property

        Public ReadOnly Property Tables As Tables
            Get
                Return New Tables(Me)
            End Get
        End Property

        ''' <summary>The last paragraph, where insertions go (a table is always followed by one).</summary>
        Friend Function LastParagraph() As Paragraph
            Return CType(Parts(Parts.Count - 1), Paragraph)
        End Function

        ''' <summary>Writes the document as a .docx, or as an .htm page for the HTML format.</summary>
        Public Sub SaveAs(ByVal FileName As String, Optional ByVal FileFormat As Object = Nothing)
            If FileFormat IsNot Nothing AndAlso CInt(FileFormat) = WdFormatHTML Then
                WriteHtml(FileName)
            Else
                WriteDocx(FileName)
            End If
        End Sub

        ''' <summary>"Prints" the document: writes it as a new .docx into the temporary folder's WordPrintOut.</summary>
        Public Sub PrintOut(Optional ByVal Background As Object = Nothing)
            Dim Folder As String = Path.Combine(Path.GetTempPath(), "WordPrintOut")
            Directory.CreateDirectory(Folder)
            WriteDocx(Path.Combine(Folder, "Print " & Now.ToString("yyyyMMdd-HHmmss ") & Guid.NewGuid().ToString("N") & ".docx"))
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            Owner.Items.Remove(Me)
        End Sub

        Private Sub WriteDocx(ByVal FileName As String)
            Using Package As WordprocessingDocument = WordprocessingDocument.Create(FileName, WordprocessingDocumentType.Document)
                Dim Main As MainDocumentPart = Package.AddMainDocumentPart()
                Dim Body As New W.Body
                For Each Part As Object In Parts
                    If TypeOf Part Is Paragraph Then
                        Body.Append(DocxParagraph(Main, CType(Part, Paragraph)))
                    Else
                        Dim Grid As Paragraph(,) = CType(Part, Table).Cells
                        Dim Borders As New W.TableBorders(New W.TopBorder, New W.LeftBorder, New W.BottomBorder, New W.RightBorder, New W.InsideHorizontalBorder, New W.InsideVerticalBorder)
                        For Each Border As W.BorderType In Borders.Elements(Of W.BorderType)()
                            Border.Val = W.BorderValues.Single
                            Border.Size = 4
                        Next
                        Dim Columns As New W.TableGrid
                        For Column As Integer = 0 To Grid.GetUpperBound(1)
                            Columns.Append(New W.GridColumn With {.Width = CStr(9000 \ (Grid.GetUpperBound(1) + 1))})
                        Next
                        Dim DocxTable As New W.Table(New W.TableProperties(Borders), Columns)
                        For Row As Integer = 0 To Grid.GetUpperBound(0)
                            Dim DocxRow As New W.TableRow
                            For Column As Integer = 0 To Grid.GetUpperBound(1)
                                DocxRow.Append(New W.TableCell(DocxParagraph(Main, Grid(Row, Column))))
                            Next
                            DocxTable.Append(DocxRow)
                        Next
                        Body.Append(DocxTable)
                    End If
                Next
                Main.Document = New W.Document(Body)
            End Using
        End Sub

        Private Shared Function DocxParagraph(ByVal Main As MainDocumentPart, ByVal Source As Paragraph) As W.Paragraph
            Dim Result As New W.Paragraph
            For Each Run As Run In Source.Runs
                If Run.Picture Is Nothing Then
                    Dim Format As New W.RunProperties
                    If Run.Bold Then Format.Append(New W.Bold)
                    Format.Append(New W.FontSize With {.Val = CStr(CInt(Run.Size * 2))})
                    Result.Append(New W.Run(Format, New W.Text(Run.Text) With {.Space = SpaceProcessingModeValues.Preserve}))
                Else
                    Result.Append(New W.Run(DocxPicture(Main, Run)))
                End If
            Next
            Return Result
        End Function

        ''' <summary>An inline picture: the image as an image part, shown at 96 pixels an inch.</summary>
        Private Shared Function DocxPicture(ByVal Main As MainDocumentPart, ByVal Run As Run) As W.Drawing
            Dim Image As ImagePart = Main.AddImagePart(Run.MimeType)
            Image.FeedData(New MemoryStream(Run.Picture))
            Dim Id As UInteger = CUInt(Main.ImageParts.Count())
            Dim Cx As Long = Run.Width * 9525L
            Dim Cy As Long = Run.Height * 9525L
            Dim Picture As New PIC.Picture(
                New PIC.NonVisualPictureProperties(New PIC.NonVisualDrawingProperties With {.Id = Id, .Name = "Picture " & Id},
                                                   New PIC.NonVisualPictureDrawingProperties),
                New PIC.BlipFill(New A.Blip With {.Embed = Main.GetIdOfPart(Image)}, New A.Stretch(New A.FillRectangle)),
                New PIC.ShapeProperties(New A.Transform2D(New A.Offset With {.X = 0, .Y = 0}, New A.Extents With {.Cx = Cx, .Cy = Cy}),
                                        New A.PresetGeometry(New A.AdjustValueList) With {.Preset = A.ShapeTypeValues.Rectangle}))
            Return New W.Drawing(New DW.Inline(
                New DW.Extent With {.Cx = Cx, .Cy = Cy},
                New DW.DocProperties With {.Id = Id, .Name = "Picture " & Id},
                New A.Graphic(New A.GraphicData(Picture) With {.Uri = "http://schemas.openxmlformats.org/drawingml/2006/picture"})))
        End Function

        ''' <summary>The page, its pictures copied into the folder "name_files" beside it, as Word does.</summary>
        Private Sub WriteHtml(ByVal FileName As String)
            Dim Folder As String = Path.GetFileNameWithoutExtension(FileName) & "_files"
            Dim Pictures As Integer = 0
            Dim Html As New Text.StringBuilder("<html>" & vbCrLf & "<body>" & vbCrLf)
            Dim Write As Func(Of Paragraph, String) =
                Function(Source As Paragraph)
                    Dim Text As New Text.StringBuilder
                    For Each Run As Run In Source.Runs
                        If Run.Picture Is Nothing Then
                            Dim Span As String = "<span style=""font-size:" & Run.Size & "pt"">" & Net.WebUtility.HtmlEncode(Run.Text) & "</span>"
                            Text.Append(If(Run.Bold, "<b>" & Span & "</b>", Span))
                        Else
                            Pictures += 1
                            Dim Picture As String = Folder & "/image" & Pictures.ToString("000") & "." & Run.MimeType.Substring(6)
                            Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(FileName)), Folder))
                            File.WriteAllBytes(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(FileName)), Picture), Run.Picture)
                            Text.Append("<img src=""" & Picture & """ width=""" & Run.Width & """ height=""" & Run.Height & """>")
                        End If
                    Next
                    Return Text.ToString()
                End Function
            For Each Part As Object In Parts
                If TypeOf Part Is Paragraph Then
                    Html.Append("<p>" & Write(CType(Part, Paragraph)) & "</p>" & vbCrLf)
                Else
                    Dim Grid As Paragraph(,) = CType(Part, Table).Cells
                    Html.Append("<table border=""1"">" & vbCrLf)
                    For Row As Integer = 0 To Grid.GetUpperBound(0)
                        Html.Append("<tr>")
                        For Column As Integer = 0 To Grid.GetUpperBound(1)
                            Html.Append("<td>" & Write(Grid(Row, Column)) & "</td>")
                        Next
                        Html.Append("</tr>" & vbCrLf)
                    Next
                    Html.Append("</table>" & vbCrLf)
                End If
            Next
            Html.Append("</body>" & vbCrLf & "</html>" & vbCrLf)
            File.WriteAllText(FileName, Html.ToString())
        End Sub
    End Class

    ''' <summary>
    ''' A stretch of a document: at its end (Document.Content, collapsed or not) or a table cell's
    ''' text. Runs are the runs it covers, which its Font formats.
    ''' </summary>
    Public Class Range
        Private ReadOnly Doc As Document
        Private ReadOnly Cell As Paragraph
        Private ReadOnly Runs As List(Of Run)

        Friend Sub New(ByVal Doc As Document, ByVal Cell As Paragraph, ByVal Runs As List(Of Run))
            Me.Doc = Doc
            Me.Cell = Cell
            Me.Runs = Runs
        End Sub

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Runs)
            End Get
        End Property

        ''' <summary>The range's text; set on a table cell, it replaces the cell's text.</summary>
        Public Property Text As String
            Get
                Return String.Concat(Runs.Select(Function(r) r.Text))
            End Get
            Set(ByVal Value As String)
                Runs.Clear()
                Runs.Add(New Run With {.Text = Value})
                Cell.Runs.Clear()
                Cell.Runs.AddRange(Runs)
            End Set
        End Property

        ''' <summary>Makes the range an insertion point at its end.</summary>
        Public Sub Collapse(Optional ByVal Direction As Object = Nothing)
            Runs.Clear()
        End Sub

        ''' <summary>Adds Text at the end of the document; the range grows to hold it.</summary>
        Public Sub InsertAfter(ByVal Text As String)
            Dim Added As New Run With {.Text = Text}
            Doc.LastParagraph().Runs.Add(Added)
            Runs.Add(Added)
        End Sub

        ''' <summary>Ends the last paragraph: what comes next starts a new one.</summary>
        Public Sub InsertParagraphAfter()
            Doc.Parts.Add(New Paragraph)
        End Sub
    End Class

    ''' <summary>The character format of a range's runs.</summary>
    Public Class Font
        Private ReadOnly Runs As List(Of Run)

        Friend Sub New(ByVal Runs As List(Of Run))
            Me.Runs = Runs
        End Sub

        Public Property Bold As Boolean
            Get
                Return Runs.Count > 0 AndAlso Runs.All(Function(r) r.Bold)
            End Get
            Set(ByVal Value As Boolean)
                Runs.ForEach(Sub(r) r.Bold = Value)
            End Set
        End Property

        Public Property Size As Single
            Get
                Return If(Runs.Count > 0, Runs(0).Size, 11)
            End Get
            Set(ByVal Value As Single)
                Runs.ForEach(Sub(r) r.Size = Value)
            End Set
        End Property
    End Class

    ''' <summary>The pictures in the text of a document.</summary>
    Public Class InlineShapes
        Private ReadOnly Doc As Document

        Friend Sub New(ByVal Doc As Document)
            Me.Doc = Doc
        End Sub

        ''' <summary>
        ''' Adds the picture file (of any type that System.Drawing reads) at the end of the document.
        ''' The file is read now, as Word does for a picture saved with the document, so a later
        ''' change to it does not show.
        ''' </summary>
        Public Sub AddPicture(ByVal FileName As String, Optional ByVal LinkToFile As Object = Nothing,
                              Optional ByVal SaveWithDocument As Object = Nothing, Optional ByVal Range As Object = Nothing)
            Dim Bytes As Byte() = File.ReadAllBytes(FileName)
            Using Image As System.Drawing.Image = System.Drawing.Image.FromStream(New MemoryStream(Bytes))
                Dim Codec = System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders().First(Function(c) c.FormatID = Image.RawFormat.Guid)
                Doc.LastParagraph().Runs.Add(New Run With {.Picture = Bytes, .MimeType = Codec.MimeType, .Width = Image.Width, .Height = Image.Height})
            End Using
        End Sub
    End Class

    ''' <summary>The tables of a document.</summary>
    Public Class Tables
        Private ReadOnly Doc As Document

        Friend Sub New(ByVal Doc As Document)
            Me.Doc = Doc
        End Sub

        ''' <summary>
        ''' A new empty table at the end of the document. As in Word, an empty last paragraph
        ''' becomes the table, and a paragraph follows it.
        ''' </summary>
        Public Function Add(ByVal Range As Range, ByVal NumRows As Integer, ByVal NumColumns As Integer) As Table
            Dim Added As New Table(NumRows, NumColumns)
            If Doc.LastParagraph().Runs.Count = 0 Then Doc.Parts.RemoveAt(Doc.Parts.Count - 1)
            Doc.Parts.Add(Added)
            Doc.Parts.Add(New Paragraph)
            Return Added
        End Function
    End Class

    Public Class Table
        Friend ReadOnly Cells(,) As Paragraph

        Friend Sub New(ByVal Rows As Integer, ByVal Columns As Integer)
            ReDim Cells(Rows - 1, Columns - 1)
            For Row As Integer = 0 To Rows - 1
                For Column As Integer = 0 To Columns - 1
                    Cells(Row, Column) = New Paragraph
                Next
            Next
        End Sub

        ''' <summary>The cell at Row and Column, counted from 1.</summary>
        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Return New Cell(Cells(Row - 1, Column - 1))
        End Function
    End Class

    Public Class Cell
        Private ReadOnly Contents As Paragraph

        Friend Sub New(ByVal Contents As Paragraph)
            Me.Contents = Contents
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(Nothing, Contents, New List(Of Run)(Contents.Runs))
            End Get
        End Property
    End Class

End Namespace
