Imports System.IO

''' <summary>
''' Reading and writing the instrument's data files (.dfd and .dfl). A file is plain text: the
''' FileID line, then one record after another. A record starts with its kind in brackets
''' ("[Panel]", "[Alog]" or "[BScan]"), holds a "Name=Value" line for every setting (such as
''' "CAL.Range=100" or "GATE(1).Start=20") and for its samples ("AScanData=..." or "BScanData=..."),
''' and ends with "[End]". Records read back into slots 1, 2, 3... of their kind, in file order.
''' </summary>
Public Module DataFiles

    Public Const FileID As String = "SDMS DATA FILE 1"

    ''' <summary>
    ''' Loads a data file into PCDataFile(Slot); a Slot of -2 takes the next free slot from 1 to
    ''' MaxNumberofDFDFiles. The slot is left as it was when the file cannot be read.
    ''' </summary>
    Public Sub ReadDatafromFile(ByVal FileName As String, ByVal Slot As Integer)
        Dim Lines() As String

        If Slot = -2 Then
            Slot = 1
            Do While Slot <= MaxNumberofDFDFiles AndAlso PCDataFile(Slot).IsLoaded
                Slot += 1
            Loop
            If Slot > MaxNumberofDFDFiles Then
                MsgBox(My.Resources.RS_FilesFullMessage, MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        Try
            Lines = File.ReadAllLines(FileName)
        Catch
            MsgBox(My.Resources.RS_FileOpenError & " " & FileName, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        If Lines.Length = 0 OrElse Lines(0) <> FileID Then
            MsgBox(My.Resources.RS_FileID_Error & " " & FileName, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ReInitialise_PCDataFileStruct(Slot, 4)
        Dim Counts As New Dictionary(Of String, Integer) From {{"[Panel]", 0}, {"[Alog]", 0}, {"[BScan]", 0}}
        ReadRecords(Lines.Skip(1), Sub(Kind As String, Values As Dictionary(Of String, String))
                                       Counts(Kind) += 1
                                       Select Case Kind
                                           Case "[Panel]"
                                               If Counts(Kind) <= MaxPanels Then PCDataFile(Slot).Panels(Counts(Kind)) = RecordFromValues(Values)
                                           Case "[Alog]"
                                               If Counts(Kind) <= MaxAlogs Then PCDataFile(Slot).Alogs(Counts(Kind)) = RecordFromValues(Values)
                                           Case "[BScan]"
                                               If Counts(Kind) <= MaxBScans Then PCDataFile(Slot).DFDBScan(Counts(Kind)) = BScanFromValues(Values)
                                       End Select
                                   End Sub)

        PCDataFile(Slot).IsLoaded = True
        ' The program takes the name after the last backslash as the file's name, as on Windows; it
        ' is kept without its extension, which Save all adds back as ".dfd".
        PCDataFile(Slot).Filename = Path.ChangeExtension(FileName, Nothing).Replace("/"c, "\"c)
    End Sub

    ''' <summary>
    ''' The first panel or alog record in Text, such as the instrument sends for one of its stores, or
    ''' a blank, invalid record when Text holds none.
    ''' </summary>
    Public Function RecordFromText(ByVal Text As String) As DFDType
        Dim Record As DFDType
        InitialiseDFDTypeStruct(Record)
        ReadRecords(TextLines(Text), Sub(Kind As String, Values As Dictionary(Of String, String))
                                         If Not Record.IsValid AndAlso Kind <> "[BScan]" Then Record = RecordFromValues(Values)
                                     End Sub)
        Return Record
    End Function

    ''' <summary>The first B-scan record in Text, or a blank, invalid B-scan when Text holds none.</summary>
    Public Function BScanFromText(ByVal Text As String) As T_BScanStore
        Dim Record As T_BScanStore = BlankBScan()
        ReadRecords(TextLines(Text), Sub(Kind As String, Values As Dictionary(Of String, String))
                                         If Not Record.IsValid AndAlso Kind = "[BScan]" Then Record = BScanFromValues(Values)
                                     End Sub)
        Return Record
    End Function

    Private Function TextLines(ByVal Text As String) As String()
        Return Text.Split({vbCrLf, vbCr, vbLf}, StringSplitOptions.None)
    End Function

    ''' <summary>
    ''' Walks the records in Lines: for each, from its "[Panel]", "[Alog]" or "[BScan]" line to its
    ''' "[End]" line, calls Found with its kind and its values by name.
    ''' </summary>
    Private Sub ReadRecords(ByVal Lines As IEnumerable(Of String), ByVal Found As Action(Of String, Dictionary(Of String, String)))
        Dim Kind As String = ""
        Dim Values As New Dictionary(Of String, String)
        For Each Line As String In Lines
            If Line = "[Panel]" OrElse Line = "[Alog]" OrElse Line = "[BScan]" Then
                Kind = Line
                Values.Clear()
            ElseIf Line = "[End]" AndAlso Kind <> "" Then
                Found(Kind, Values)
                Kind = ""
            ElseIf Kind <> "" AndAlso Line.Contains("=") Then
                Values(Line.Substring(0, Line.IndexOf("="c))) = Line.Substring(Line.IndexOf("="c) + 1)
            End If
        Next
    End Sub

    ''' <summary>Appends one panel or alog record to FileName, starting the file when it is new.</summary>
    Public Sub SaveToTextFile(ByVal Record As DFDType, ByVal Kind As SNames, ByVal FileName As String)
        WriteRecord(FileName, "[" & Kind.ToString() & "]", Record, "AScanData=" & Record.AScanData.WaveData)
    End Sub

    ''' <summary>Appends one B-scan record to FileName, starting the file when it is new.</summary>
    Public Sub SaveBScanToTextFile(ByVal Record As T_BScanStore, ByVal FileName As String)
        WriteRecord(FileName, "[BScan]", Record, "BScanData=" & Record.BScanData.WaveData)
    End Sub

    Private Sub WriteRecord(ByVal FileName As String, ByVal Heading As String, ByVal Record As ValueType, ByVal Samples As String)
        Dim Text As New System.Text.StringBuilder
        If Not File.Exists(FileName) Then Text.AppendLine(FileID)
        Text.AppendLine(Heading)
        MapSettings(Record, Function(Name As String, Setting As SettingType)
                                Text.AppendLine(Name & "=" & Replace(Replace(Setting.Value, vbCr, " "), vbLf, " "))
                                Return Setting
                            End Function)
        Text.AppendLine(Samples)
        Text.AppendLine("[End]")
        File.AppendAllText(FileName, Text.ToString())
    End Sub

    Private Function RecordFromValues(ByVal Values As Dictionary(Of String, String)) As DFDType
        Dim Record As DFDType
        InitialiseDFDTypeStruct(Record)
        Record = CType(MapSettings(Record, SettingFrom(Values)), DFDType)
        Record.AScanData.WaveData = If(Values.ContainsKey("AScanData"), Values("AScanData"), "")
        Record.IsValid = True
        Return Record
    End Function

    Private Function BScanFromValues(ByVal Values As Dictionary(Of String, String)) As T_BScanStore
        Dim Record As T_BScanStore = CType(MapSettings(BlankBScan(), SettingFrom(Values)), T_BScanStore)
        Record.BScanData.WaveData = If(Values.ContainsKey("BScanData"), Values("BScanData"), "")
        Record.IsValid = True
        Return Record
    End Function

    ''' <summary>Sets each setting's Value from Values by its name; one the file does not hold stays blank.</summary>
    Private Function SettingFrom(ByVal Values As Dictionary(Of String, String)) As SettingMap
        Return Function(Name As String, Setting As SettingType)
                   Setting.Value = If(Values.ContainsKey(Name), Values(Name), "")
                   Return Setting
               End Function
    End Function

End Module

Public Module Utils

    ''' <summary>Deletes FileName if it exists, so that records appended after start a new file.</summary>
    Public Sub RemoveOldFile(ByVal FileName As String)
        If System.IO.File.Exists(FileName) Then System.IO.File.Delete(FileName)
    End Sub

End Module
