''' <summary>
''' Word reports of a record: its A-scan picture, notes and settings. Word is driven late-bound
''' through CreateObject("Word.Application"), so any installed Word serves. One report document
''' stays open between Create_WordDocument (or the first Export_Alog) and SaveDocument; quick
''' reports are built in a document of their own and closed at once.
''' </summary>
Public Module WordModule

    Private Const WdCollapseEnd As Integer = 0
    Private Const WdFormatDocumentDefault As Integer = 16
    Private Const WdFormatHTML As Integer = 8

    Private WordApp As Object
    Private WordDoc As Object

    ''' <summary>The picture that Capture_ASCAN writes of viewport 1.</summary>
    Private Function ImageFile() As String
        Return IO.Path.Combine(Application.UserAppDataPath, "ASCANIMAGE.bmp")
    End Function

    ''' <summary>Opens a new report document headed with the title set in Frm_WordOptions.</summary>
    Public Sub Create_WordDocument(ByVal Quiet As Boolean)
        Try
            WordDoc = NewDocument()
        Catch ex As Exception
            Failed(ex, Quiet)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the record's A-scan picture, notes and settings to the open report, opening one first
    ''' when none is open.
    ''' </summary>
    Public Sub Export_Alog(ByVal Report As DFDType, ByVal Quiet As Boolean)
        If WordDoc Is Nothing Then Create_WordDocument(Quiet)
        If WordDoc Is Nothing Then Exit Sub
        Try
            AddRecord(WordDoc, Report)
        Catch ex As Exception
            Failed(ex, Quiet)
        End Try
    End Sub

    ''' <summary>Shows Word with the open report, opening one first when none is open.</summary>
    Public Sub ShowDocument()
        If WordDoc Is Nothing Then Create_WordDocument(False)
        If WordDoc Is Nothing Then Exit Sub
        Try
            WordApp.Visible = True
        Catch ex As Exception
            Failed(ex, False)
        End Try
    End Sub

    ''' <summary>Saves the open report as a Word document under a name the user gives, and closes it.</summary>
    Public Sub SaveDocument()
        If WordDoc Is Nothing Then Exit Sub
        Dim FileName As String = AskFileName("Word documents (*.docx)|*.docx", "docx")
        If FileName = "" Then Exit Sub
        Try
            WordDoc.SaveAs(FileName, WdFormatDocumentDefault)
            CloseDocument(WordDoc)
            WordDoc = Nothing
        Catch ex As Exception
            Failed(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' A one-off report of the record in a new document: PrintType 1 prints it, 2 saves it as a web
    ''' page under a name the user gives. The document is then closed unsaved.
    ''' </summary>
    Public Sub QuickPrintDocument(ByVal Report As DFDType, ByVal PrintType As Integer)
        Dim FileName As String = ""
        If PrintType = 2 Then
            FileName = AskFileName("Web page (*.htm)|*.htm", "htm")
            If FileName = "" Then Exit Sub
        End If
        Try
            Dim Doc As Object = NewDocument()
            AddRecord(Doc, Report)
            If PrintType = 1 Then
                ' In the foreground, so that printing is done before the document closes.
                Doc.PrintOut(False)
            Else
                Doc.SaveAs(FileName, WdFormatHTML)
            End If
            CloseDocument(Doc)
        Catch ex As Exception
            Failed(ex, False)
        End Try
    End Sub

    ''' <summary>A new document in Word (started when needed), headed with the report title.</summary>
    Private Function NewDocument() As Object
        If WordApp Is Nothing Then WordApp = CreateObject("Word.Application")
        Dim Doc As Object = WordApp.Documents.Add()
        AddParagraph(Doc, Frm_WordOptions.ReportTitle, True)
        Return Doc
    End Function

    ''' <summary>The record's picture, then its notes and a table of its settings as the options ask.</summary>
    Private Sub AddRecord(ByVal Doc As Object, ByVal Report As DFDType)
        Doc.InlineShapes.AddPicture(ImageFile(), False, True, DocumentEnd(Doc))
        DocumentEnd(Doc).InsertParagraphAfter()
        If Frm_WordOptions.IncludeNotes Then
            MapSettings(Report.Notes, Function(Name As String, Setting As SettingType)
                                          If Trim(Setting.Value) <> "" Then AddParagraph(Doc, Setting.Tag & ": " & Setting.Value, False)
                                          Return Setting
                                      End Function)
        End If
        If Frm_WordOptions.IncludeSettings Then AddSettings(Doc, Report)
    End Sub

    ''' <summary>
    ''' A two-column table of the record's settings that have a value: caption and value. A gate's
    ''' caption is led by the gate's number, as the three gates share their captions.
    ''' </summary>
    Private Sub AddSettings(ByVal Doc As Object, ByVal Report As DFDType)
        Dim Rows As New List(Of String())
        MapSettings(Report, Function(Name As String, Setting As SettingType)
                                If Not Name.StartsWith("Notes.") AndAlso Trim(Setting.Value) <> "" Then
                                    Dim Caption As String = Setting.Tag
                                    If Name.StartsWith("GATE(") Then Caption = "Gate " & (CInt(Name.Substring(5, 1)) + 1) & " " & Caption
                                    Rows.Add({Caption, Setting.Value})
                                End If
                                Return Setting
                            End Function)
        If Rows.Count = 0 Then Exit Sub
        Dim Table As Object = Doc.Tables.Add(DocumentEnd(Doc), Rows.Count, 2)
        For Row As Integer = 1 To Rows.Count
            Table.Cell(Row, 1).Range.Text = Rows(Row - 1)(0)
            Table.Cell(Row, 2).Range.Text = Rows(Row - 1)(1)
        Next
    End Sub

    ''' <summary>A paragraph of Text at the end of the document; a heading is bold and larger.</summary>
    Private Sub AddParagraph(ByVal Doc As Object, ByVal Text As String, ByVal Heading As Boolean)
        Dim Range As Object = DocumentEnd(Doc)
        Range.InsertAfter(Text)
        Range.Font.Bold = Heading
        Range.Font.Size = If(Heading, 16, 11)
        Range.InsertParagraphAfter()
    End Sub

    ''' <summary>An insertion point at the end of the document.</summary>
    Private Function DocumentEnd(ByVal Doc As Object) As Object
        Dim Range As Object = Doc.Content
        Range.Collapse(WdCollapseEnd)
        Return Range
    End Function

    ''' <summary>Closes the document unsaved, and ends Word when no document is left open in it.</summary>
    Private Sub CloseDocument(ByVal Doc As Object)
        Doc.Close(False)
        If WordApp.Documents.Count = 0 Then
            WordApp.Quit(False)
            WordApp = Nothing
        End If
    End Sub

    ''' <summary>The file name the user picks in a save dialog, or "" when cancelled.</summary>
    Private Function AskFileName(ByVal Filter As String, ByVal Extension As String) As String
        Using Dialog As New SaveFileDialog With {.Filter = Filter, .DefaultExt = Extension}
            If Dialog.ShowDialog() <> DialogResult.OK Then Return ""
            Return Dialog.FileName
        End Using
    End Function

    ''' <summary>
    ''' Tells the user of a failure unless Quiet. Word, or the report in it, may have been closed by
    ''' the user, so whichever no longer answers is forgotten and made anew when next needed.
    ''' </summary>
    Private Sub Failed(ByVal ex As Exception, ByVal Quiet As Boolean)
        Dim Answer As Object
        Try
            Answer = WordApp.Documents.Count
        Catch
            WordApp = Nothing
        End Try
        Try
            Answer = WordDoc.Content
        Catch
            WordDoc = Nothing
        End Try
        If Not Quiet Then MsgBox("Unable to create the Word report: " & ex.Message, MsgBoxStyle.Exclamation)
    End Sub

End Module
